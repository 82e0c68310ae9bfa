Imports System.Data.OleDb

Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared handler for many context-menu items and two buttons; the sender's Name picks the
    ''' action inside ctmWORK. The active row and column are read before ctmWORK runs, so F셀편집이동
    ''' receives the cell that was active at the click even if ctmWORK moves the selection. F셀편집이동
    ''' runs only when is편집가능 is true, and any exception it raises is discarded.
    ''' </summary>
    Private Sub ctmWORK_Click(pSender As Object, pE As EventArgs) Handles ctm거래처최근거래.Click, ctm품목최근거래.Click, ctm거래처품목최근거래.Click, ctm거래처조회.Click, ctm품목조회.Click, ctm품목수정.Click, ctm거래처원장.Click, ctm품목원장.Click, ctm대체거래처원장.Click, ctm대체거래처조회.Click, ctm대체거래처수정.Click, ctm대체거래처품목최근거래.Click, ctm대체거래처최근거래.Click, bt비고1.Click, bt비고2.Click, ctm거래처수정.Click, ctmSMS거래처.Click, ctmSMS대체거래처.Click, ctmSMS영업.Click, bt거래처비고제목.Click, ctm연간거래현황.Click, ctm연간거래현황대체.Click, ctm사원조회.Click, ctm사원수정.Click, ctm입력시각조회.Click, ctmLOT조회.Click
        Dim pROW, pCOL As Integer
        pROW = fpS.ActiveRowIndex
        pCOL = fpS.ActiveColumnIndex
        OilUtil.ctmWORK(pSender.Name)
        Try
            If is편집가능 Then
                F셀편집이동(pROW, pCOL)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Canceling the recent-trade lookup and the other-cancel item (ctm기타취소_Click) both end in the same
    ''' GoNextRow(True, True) call.
    ''' </summary>
    Private Sub ctm최근거래취소_Click(pSender As Object, pE As EventArgs) Handles ctm최근거래취소.Click
        GoNextRow(True, True)
    End Sub
    ''' <summary>
    ''' Set-sale entry is opened with the fixed arguments True, 0, an empty string and 1.
    ''' </summary>
    Private Sub ctm셋트판매_Click(pSender As Object, pE As EventArgs) Handles ctm셋트판매.Click
        OilUtil.F셋트판매(True, 0, "", 1)
    End Sub
    ''' <summary>
    ''' Order history is handled entirely by OilUtil.ctm주문내역; nothing from this form is passed in.
    ''' </summary>
    Private Sub ctm주문내역_Click(pSender As Object, pE As EventArgs) Handles ctm주문내역.Click
        OilUtil.ctm주문내역()
    End Sub
    Private Sub ctm기타취소_Click(pSender As Object, pE As EventArgs) Handles ctm기타취소.Click
        GoNextRow(True, True)
    End Sub

    ''' <summary>
    ''' Rebuilds every slip total from the grid by walking all logical rows. Totals are only added
    ''' to inside the loop, so the starting values are whatever initSum(True) leaves. SCR_SUM
    ''' applies the same per-row rules to a single row, and the two must stay branch-for-branch
    ''' alike, or totals kept up by SCR_SUM will drift from a full recalculation.
    ''' </summary>
    Public Sub SCR_SUM전체재계산()
        ' Nothing is totaled when X회원 is set; the existing totals are left untouched.
        If X회원 Then Exit Sub

        initSum(True)

        Dim mDAE, mEA, mBOO, mQTY, mVAT As Decimal
        Dim mSABUN, mCUN, mITEMKEY, mGBN, mVAL As Integer
        ' In full-entry mode each logical row spans two grid rows, so F논리행수 gives the pair count
        ' and F논리행첫줄 maps each pair to its first grid row, where every field below is read.
        For cnt As Integer = 0 To F논리행수() - 1
            mGBN = fpS.Cells(F논리행첫줄(cnt), f.pos("거분", True, True)).Value
            mSABUN = fpS.Cells(F논리행첫줄(cnt), f.pos("사번", True, True)).Value
            mCUN = fpS.Cells(F논리행첫줄(cnt), f.pos("거래처", True, True)).Value
            mITEMKEY = fpS.Cells(F논리행첫줄(cnt), f.pos("품목코드", True, True)).Value
            mEA = fpS.Cells(F논리행첫줄(cnt), f.pos("부번", True, True)).Value
            ' 수량 is parsed from the cell text through util.drVAL, while the other fields use cell
            ' values; mBOO feeds only the box-stock total.
            mBOO = util.drVAL(fpS.Cells(F논리행첫줄(cnt), f.pos("수량", True, True)).Text, True)
            mQTY = fpS.Cells(F논리행첫줄(cnt), f.pos("단가", True, True)).Value
            mDAE = fpS.Cells(F논리행첫줄(cnt), f.pos("대금", True, True)).Value
            mVAT = fpS.Cells(F논리행첫줄(cnt), f.pos("부가세", True, True)).Value

            mVAL = fpS.Cells(F논리행첫줄(cnt), f.pos("제품과세구분", True, True)).Value

            ' The item count includes only rows with a positive item key that is not in
            ' config.x특수목적_비품목코드 and whose 거분 is not 98 or 99.
            If mITEMKEY > 0 AndAlso Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 Then
                If mGBN <> 99 AndAlso mGBN <> 98 Then
                    RSUMEXEA += mEA
                End If
            End If

            ' The customer balance accumulates through DAECHAF only for the two special customer
            ' keys, and only on rows whose 사번 differs from 거래처.
            If (mCustKey = "매출매입간자동이동" Or mCustKey = "우유셋트거래처") And mSABUN <> mCUN Then
                RCUSTJAN += DAECHAF(mGBN, mCUN, mDAE, mVAT)
            End If

            ' Codes 29 and 30 are tallied apart here, and they also reach the cash chain below
            ' when their 부번 or 단가 equals 10.
            If mGBN = 29 Or mGBN = 30 Then
                If mGBN = 29 Then
                    RDAE_CHA += mDAE
                Else
                    RDAE_DAE += mDAE
                End If
            End If

            ' Each 거분 code feeds one group of amount, VAT and quantity totals; codes not listed
            ' here, such as 5, 6, 11 and 12, touch none of them.
            Select Case mGBN
                Case 1, 3
                    If mGBN = 1 Then RHEX += mDAE
                    RSUMEX += mDAE
                    RSUMVAT += mVAT
                    ' A negative 부번 marks a return, and the return totals are kept positive. For
                    ' example, 부번 -2 with 대금 -5000 and VAT -500 adds 5000 and 500.
                    If mEA < 0 Then
                        RBAN_IB += mDAE * -1
                        RBAN_IBVAT += mVAT * -1
                    End If

                    ' A 제품과세구분 of 1 counts as tax-exempt and adds 대금 only. Any other value counts
                    ' as taxable with VAT included, so 대금 10000 with VAT 1000 adds 11000 to the
                    ' taxable total.
                    If mVAL <> 1 Then RSUMEX과세 += (mDAE + mVAT) Else If mVAL = 1 Then RSUMEX면세 += mDAE

                Case 19, 22
                    If mGBN = 19 Then RJI_SUSU += mVAT
                    RSUMEX += mDAE
                    RSUMVAT += mVAT
                    RJI_PAN += mDAE
                    If mEA < 0 Then RJI_BAN += (mDAE * -1)

                    If mVAL <> 1 Then RSUMEX과세 += (mDAE + mVAT) Else If mVAL = 1 Then RSUMEX면세 += mDAE

                Case 2, 4, 23
                    If mGBN = 2 Then
                        RHIN += mDAE
                    ElseIf mGBN = 23 Then
                        RJI_GU += mDAE
                    End If

                    RSUMIN += mDAE
                    RSUMIBVAT += mVAT

                    ' Unlike the sales count, the purchase count checks only the special-code
                    ' list, not whether the item key is positive.
                    If Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 Then
                        RSUMINEA += mEA
                    End If

                    If mEA < 0 Then
                        RBAN_EX += mDAE * -1
                        RBAN_EXVAT += mVAT * -1
                    End If
                Case 7, 8
                    RSUMBI += mDAE
                    RSUMBIVAT += mVAT
                Case 9
                    RERR += mDAE
                Case 13
                    RSUMJU += mDAE
                    RSUMJUVAT += mVAT
                    RSUMJUEA += mEA
                Case 14
                    RSUMJK += mDAE
                    RSUMJKVAT += mVAT
                    RSUMJKEA += mEA
                Case 15
                    RBONJO += mDAE
                Case 16, 20
                    RHAJO += mDAE
                    RHAJOVAT += mVAT
                Case 17, 26
                    RJI_EX += mDAE
                    RJI_SUSU += mVAT
                Case 18
                    RJI_IN += mDAE
                    RJI_SUSU += mVAT
                Case 21
                    RSUMSJ += mDAE
                    RSUMSJVAT += mVAT
                    RSUMSJEA += mEA
            End Select

            ' Only the first matching branch applies. Code 1 moves RSUM by 대금 plus VAT, while
            ' codes 5 and 6 move it by 대금 alone. Code 12 is tested three ways in order: 부번 = 10
            ' adds to RSUM, otherwise 단가 = 10 subtracts, otherwise the amount goes to RDGOUT.
            If mGBN = 1 Then
                RSUM += mDAE + mVAT
                RGIN += mDAE + mVAT
            ElseIf mGBN = 5 Or ((mGBN = 12 Or mGBN = 29) And mEA = 10) Then
                RSUM += mDAE
                RGIN += mDAE
            ElseIf mGBN = 9 And Not is전체입력 Then
                RSUM -= mDAE
                RGIN -= mDAE
            ElseIf mGBN = 11 Then
                RDGIN += mDAE + mVAT
            ElseIf mGBN = 2 Or mGBN = 7 Then
                RSUM -= (mDAE + mVAT)
                RGOUT += (mDAE + mVAT)
            ElseIf mGBN = 6 Or ((mGBN = 12 Or mGBN = 30) And mQTY = 10) Then
                RSUM -= mDAE
                RGOUT += mDAE
            ElseIf mGBN = 12 Then
                RDGOUT += mDAE
            ElseIf mGBN = 28 Then
                RJI_INGUM += mDAE
            ElseIf mGBN = 31 Then
                RJI_OUTGUM += mDAE
            End If

            ' When 사번 equals 거래처, codes 11 and 12 are also posted to the opposite side. For
            ' example, code 11 with 대금 1000 and VAT 100 adds 1100 to RDGIN above and 1000 to
            ' RDGOUT here.
            If mGBN = 11 And mSABUN = mCUN Then
                RDGOUT += mDAE
            ElseIf mGBN = 12 And mSABUN = mCUN Then
                RDGIN += mDAE + mVAT
            End If

            If mGBN = 3 Or mGBN = 22 Then
                ROEX += mDAE
            ElseIf mGBN = 4 Or mGBN = 23 Then
                ROIN += mDAE
            End If

            ' Box stock and weight use the same filters as the item count. With config value 5,
            ' box stock is taken from 수량. Otherwise the weight is the item's 무게 from ItemRead
            ' times 부번, e.g. 2.5 × 4 = 10, and only when drAT over the 부가세 header text is
            ' positive. Either path shows lb총무게.
            If mITEMKEY > 0 AndAlso Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 AndAlso mGBN <> 99 AndAlso mGBN <> 98 Then
                If config.cfgFJUNINP5 = 5 Then
                    R박스재고독립 += mBOO
                    lb총무게.Visible = True
                ElseIf drAT("포장수량부가세별도", fpS.ColumnHeader.Cells(0, f.pos("부가세", True, True)).Text, False) > 0 Then
                    R무게 += ItemRead("무게", mITEMKEY, False, False) * mEA
                    lb총무게.Visible = True
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies one row's effect to the running totals. Every amount passes through ILUTIL.BUHO with
    ''' pWORK, so the same row rules yield a contribution signed for the edit in hand. mSel is a
    ''' logical row index, mapped to a grid row by F논리행첫줄.
    ''' </summary>
    Public Sub SCR_SUM(pWORK As String, mSel As Integer)
        If X회원 Then Exit Sub
        ' Outside full-entry mode, editing one of the last two grid rows calls Row증가 first, before
        ' the check below can exit.
        If Not is전체입력 AndAlso mSel >= fpS.RowCount - 2 Then Row증가(m라인증가수, True)
        ' Here a zero result skips every total for the row, whereas the full recalculation checks
        ' this value only for the weight.
        If drAT("포장수량부가세별도", fpS.ColumnHeader.Cells(0, f.pos("부가세", True, True)).Text, False) = 0 Then Exit Sub


        Dim mSABUN, mCUN, mITEMKEY, mGBN, mVAL As Integer
        Dim mDAE, mEA, mBOO, mQTY, mVAT As Decimal

        mGBN = fpS.Cells(F논리행첫줄(mSel), f.pos("거분", True, True)).Value
        mSABUN = fpS.Cells(F논리행첫줄(mSel), f.pos("사번", True, True)).Value
        mCUN = fpS.Cells(F논리행첫줄(mSel), f.pos("거래처", True, True)).Value
        mITEMKEY = fpS.Cells(F논리행첫줄(mSel), f.pos("품목코드", True, True)).Value
        mEA = fpS.Cells(F논리행첫줄(mSel), f.pos("부번", True, True)).Value
        mBOO = util.drVAL(fpS.Cells(F논리행첫줄(mSel), f.pos("수량", True, True)).Text, True)
        mQTY = fpS.Cells(F논리행첫줄(mSel), f.pos("단가", True, True)).Value
        mDAE = fpS.Cells(F논리행첫줄(mSel), f.pos("대금", True, True)).Value
        mVAT = fpS.Cells(F논리행첫줄(mSel), f.pos("부가세", True, True)).Value

        mVAL = fpS.Cells(F논리행첫줄(mSel), f.pos("제품과세구분", True, True)).Value

        If mITEMKEY > 0 AndAlso Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 Then
            If mGBN <> 99 AndAlso mGBN <> 98 Then
                RSUMEXEA += ILUTIL.BUHO(pWORK, mEA)
            End If
        End If

        ' The same two-key and 사번 ≠ 거래처 condition as the full recalculation; DAECHAF's result is
        ' signed as a whole.
        If (mCustKey = "매출매입간자동이동" Or mCustKey = "우유셋트거래처") And mSABUN <> mCUN Then
            RCUSTJAN += ILUTIL.BUHO(pWORK, DAECHAF(mGBN, mCUN, mDAE, mVAT))
        End If

        If mGBN = 29 Or mGBN = 30 Then
            If mGBN = 29 Then
                RDAE_CHA += ILUTIL.BUHO(pWORK, mDAE)
            Else
                RDAE_DAE += ILUTIL.BUHO(pWORK, mDAE)
            End If
        End If

        Select Case mGBN
            Case 1, 3
                If mGBN = 1 Then RHEX += ILUTIL.BUHO(pWORK, mDAE)
                RSUMEX += ILUTIL.BUHO(pWORK, mDAE)
                RSUMVAT += ILUTIL.BUHO(pWORK, mVAT)
                If mEA < 0 Then
                    ' The BUHO sign is applied before negating, so the return totals move opposite
                    ' to the signed amount.
                    RBAN_IB += ILUTIL.BUHO(pWORK, mDAE) * -1
                    RBAN_IBVAT += ILUTIL.BUHO(pWORK, mVAT) * -1
                End If
                If mVAL <> 1 Then RSUMEX과세 += ILUTIL.BUHO(pWORK, (mDAE + mVAT)) Else If mVAL = 1 Then RSUMEX면세 += ILUTIL.BUHO(pWORK, mDAE)
            Case 19, 22
                If mGBN = 19 Then RJI_SUSU += ILUTIL.BUHO(pWORK, mVAT)
                RSUMEX += ILUTIL.BUHO(pWORK, mDAE)
                RSUMVAT += ILUTIL.BUHO(pWORK, mVAT)
                RJI_PAN += ILUTIL.BUHO(pWORK, mDAE)
                If mEA < 0 Then RJI_BAN += (ILUTIL.BUHO(pWORK, mDAE) * -1)
                If mVAL <> 1 Then RSUMEX과세 += ILUTIL.BUHO(pWORK, (mDAE + mVAT)) Else If mVAL = 1 Then RSUMEX면세 += ILUTIL.BUHO(pWORK, mDAE)
            Case 2, 4, 23
                ' The single-line If/Else If keeps codes 2 and 23 exclusive, matching the block
                ' form in the full recalculation.
                If mGBN = 2 Then RHIN += ILUTIL.BUHO(pWORK, mDAE) Else If mGBN = 23 Then RJI_GU += ILUTIL.BUHO(pWORK, mDAE)
                RSUMIN += ILUTIL.BUHO(pWORK, mDAE)
                RSUMIBVAT += ILUTIL.BUHO(pWORK, mVAT)

                If Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 Then
                    RSUMINEA += ILUTIL.BUHO(pWORK, mEA)
                End If

                If mEA < 0 Then
                    RBAN_EX += ILUTIL.BUHO(pWORK, mDAE) * -1
                    RBAN_EXVAT += ILUTIL.BUHO(pWORK, mVAT) * -1
                End If
            Case 7, 8
                RSUMBI += ILUTIL.BUHO(pWORK, mDAE)
                RSUMBIVAT += ILUTIL.BUHO(pWORK, mVAT)
            Case 9
                RERR += ILUTIL.BUHO(pWORK, mDAE)
            Case 13
                RSUMJU += ILUTIL.BUHO(pWORK, mDAE)
                RSUMJUVAT += ILUTIL.BUHO(pWORK, mVAT)
                RSUMJUEA += ILUTIL.BUHO(pWORK, mEA)

            Case 14
                RSUMJK += ILUTIL.BUHO(pWORK, mDAE)
                RSUMJKVAT += ILUTIL.BUHO(pWORK, mVAT)
                RSUMJKEA += ILUTIL.BUHO(pWORK, mEA)
            Case 15
                RBONJO += ILUTIL.BUHO(pWORK, mDAE)
            Case 16, 20
                RHAJO += ILUTIL.BUHO(pWORK, mDAE)
                RHAJOVAT += ILUTIL.BUHO(pWORK, mVAT)
            Case 17, 26
                RJI_EX += ILUTIL.BUHO(pWORK, mDAE)
                RJI_SUSU += ILUTIL.BUHO(pWORK, mVAT)
            Case 18
                RJI_IN += ILUTIL.BUHO(pWORK, mDAE)
                RJI_SUSU += ILUTIL.BUHO(pWORK, mVAT)
            Case 21
                RSUMSJ += ILUTIL.BUHO(pWORK, mDAE)
                RSUMSJVAT += ILUTIL.BUHO(pWORK, mVAT)
                RSUMSJEA += ILUTIL.BUHO(pWORK, mEA)
        End Select

        ' The same first-match chain as the full recalculation; code 12 is again tested by 부번,
        ' then 단가, then falls to RDGOUT.
        If mGBN = 1 Then
            RSUM += ILUTIL.BUHO(pWORK, mDAE + mVAT)
            RGIN += ILUTIL.BUHO(pWORK, mDAE + mVAT)
        ElseIf mGBN = 5 Or ((mGBN = 12 Or mGBN = 29) And mEA = 10) Then
            RSUM += ILUTIL.BUHO(pWORK, mDAE)
            RGIN += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 9 And Not is전체입력 Then
            RSUM -= ILUTIL.BUHO(pWORK, mDAE)
            RGIN -= ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 11 Then
            RDGIN += ILUTIL.BUHO(pWORK, mDAE + mVAT)
        ElseIf mGBN = 2 Or mGBN = 7 Then
            RSUM -= ILUTIL.BUHO(pWORK, (mDAE + mVAT))
            RGOUT += ILUTIL.BUHO(pWORK, (mDAE + mVAT))
        ElseIf mGBN = 6 Or ((mGBN = 12 Or mGBN = 30) And mQTY = 10) Then
            RSUM -= ILUTIL.BUHO(pWORK, mDAE)
            RGOUT += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 12 Then
            RDGOUT += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 28 Then
            RJI_INGUM += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 31 Then
            RJI_OUTGUM += ILUTIL.BUHO(pWORK, mDAE)
        End If

        If mGBN = 11 And mSABUN = mCUN Then
            RDGOUT += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 12 And mSABUN = mCUN Then
            RDGIN += ILUTIL.BUHO(pWORK, mDAE + mVAT)
        End If

        If mGBN = 3 Or mGBN = 22 Then
            ROEX += ILUTIL.BUHO(pWORK, mDAE)
        ElseIf mGBN = 4 Or mGBN = 23 Then
            ROIN += ILUTIL.BUHO(pWORK, mDAE)
        End If

        If mITEMKEY > 0 AndAlso Array.IndexOf(config.x특수목적_비품목코드, mITEMKEY) = -1 AndAlso mGBN <> 99 AndAlso mGBN <> 98 Then
            If config.cfgFJUNINP5 = 5 Then
                R박스재고독립 += ILUTIL.BUHO(pWORK, mBOO)
                lb총무게.Visible = True
            ElseIf drAT("포장수량부가세별도", fpS.ColumnHeader.Cells(0, f.pos("부가세", True, True)).Text, False) > 0 Then
                R무게 += ILUTIL.BUHO(pWORK, ItemRead("무게", mITEMKEY, False, False) * mEA)
                lb총무게.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Payment entry. is전표저장요청 is cleared before F입출금, so only a save request raised during that
    ''' dialog triggers bt저장_Click. The active row is captured first because F삭제 uses it afterwards
    ''' when 승인취소_성공_전표삭제요청 is set.
    ''' </summary>
    Private Sub bt입출금_Click(pSender As Object, pE As EventArgs) Handles bt입출금.Click
        Dim mROW As Integer
        is전표저장요청 = False
        mROW = fpS.ActiveRowIndex
        OilUtil.F입출금("")
        '승인취소요청반영
        If 승인취소_성공_전표삭제요청 Then
            F삭제(False, False, False, False, mROW)
        End If
        ' Totals are rebuilt and displayed before any save, so the saved slip reflects payments
        ' and deletions made in the dialog.
        SCR_SUM전체재계산()
        SumDisp(False)
        If is전표저장요청 Then
            bt저장_Click(pSender, pE)
        End If


        ' The print flag is cleared after bt거래표_Click runs, so a later payment entry prints only if it is
        ' requested again.
        If is입금창_미니프린터인쇄요청 Then
            bt거래표_Click(pSender, pE)
            is입금창_미니프린터인쇄요청 = False
        End If

    End Sub

    ''' <summary>
    ''' Counts logical rows: half the grid rows in full-entry mode, all of them otherwise.
    ''' </summary>
    Private Function F논리행수() As Integer
        If is전체입력 Then F논리행수 = fpS.RowCount / 2 Else F논리행수 = fpS.RowCount
    End Function

    ''' <summary>
    ''' First grid row of a logical row: index 3 maps to row 6 in full-entry mode and stays 3
    ''' otherwise.
    ''' </summary>
    Private Function F논리행첫줄(pIndex As Integer) As Integer
        If is전체입력 Then F논리행첫줄 = pIndex * 2 Else F논리행첫줄 = pIndex
    End Function
    ''' <summary>
    ''' Second grid row of the pair: index 3 maps to row 7 in full-entry mode; otherwise it is the
    ''' same row as F논리행첫줄.
    ''' </summary>
    Private Function F논리행둘째줄(pIndex As Integer) As Integer
        If is전체입력 Then F논리행둘째줄 = pIndex * 2 + 1 Else F논리행둘째줄 = pIndex
    End Function

    ''' <summary>
    ''' Writes the form's current 거래처, 사번, 사자, 기록일 and 전표번호 values into 마스타, using a command created
    ''' from the caller's connection and kept in cmd공용. Any failure is passed to F에러리포트 with its
    ''' message and is not rethrown.
    ''' </summary>
    Public Function F마스타보호(ParamConn As OleDbConnection)
        Try
            cmd공용 = ParamConn.CreateCommand()
            cmd공용.CommandText = "UPDATE 마스타 SET 마스타.거래처=" & mCust & ",마스타.사번=" & mJi & ",마스타.사자=" & mSa & ",마스타.기록일=" & mDate & ",마스타.전표번호=" & mJunNo
            cmd공용.ExecuteNonQuery()
        Catch ex As Exception
            F에러리포트("마스타 업데이트 중 에러 < " & ex.Message, "", False)
        End Try
    End Function

End Class
