Partial Public Class TIOSHEET : Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' is사원수수료입력, declared on the same line, must be True together with mSa &gt; 0 for F행금액계산 to run the
    ''' staff commission step.
    ''' </summary>
    Public OilUtil As Cilutil : Private is사원수수료입력 As Boolean
    ''' <summary>
    ''' F행금액계산 sets this to True after it hands the row to OilUtil.F셋트판매.
    ''' </summary>
    Private is셋트판매처리 As Boolean

    ''' <summary>
    ''' MONEY셀엔터 passes this to OilUtil.s7n39윈텍, while F행금액계산 passes an empty string.
    ''' </summary>
    Private aoeb As String
    ''' <summary>
    ''' Recalculates the active row: reads its cells, applies the active special trade's conversion,
    ''' gets amounts from ILUTIL.make금액부가세 and writes them back formatted, then runs the stock,
    ''' commission and set-sale steps; NABG셀엔터 calls it before choosing the next column.
    ''' </summary>
    Private Sub F행금액계산()

        Dim mCode As String
        Dim mComp As Integer, mOutBuyJa As Integer
        Dim TOTPR As Decimal
        Dim mRow, mItemUnit, mBaseUnit As Integer
        Dim xSuryang, xDanga, xSuryang2 As Decimal, xDanga2 As Decimal
        Dim mGumAmt As Decimal, mSepAmt As Decimal
        Dim mChDanga As Boolean

        mRow = fpS.ActiveRowIndex
        mCode = fpS.Cells(mRow, f.pos("품목코드", True, True)).Text
        mComp = CInt(fpS.Cells(mRow, f.pos("품목", True, True)).Value)
        mOutBuyJa = CInt(fpS.Cells(mRow, f.pos("수량", True, True)).Value)
        xDanga = util.drVAL(fpS.Cells(mRow, f.pos("단가", True, True)).Text, True)
        mGumAmt = util.drVAL(fpS.Cells(mRow, f.pos("금액", True, True)).Text, True)
        mSepAmt = util.drVAL(fpS.Cells(mRow, f.pos("부가세", True, True)).Text, True)
        TOTPR = util.drVAL(fpS.Cells(mRow, f.pos("총금액", True, True)).Text, True)


        ' With no item in the row, control goes to F셀편집이동 on the item column and nothing is
        ' recalculated.
        If mComp = 0 Then Call F셀편집이동(mRow, f.pos("품목", True, True)) : Exit Sub
        mItemUnit = CInt(ItemUT.ItemRead("판매자", mComp, False, False))
        ' Captured before any conversion so F수량금액다름 can later compare the recalculated price, amount,
        ' VAT and total against what the user entered.
        Dim mOriOneItem() As Decimal = {xDanga, mGumAmt, mSepAmt, TOTPR}
        ' The 수량 cell value is read through CInt, so only whole values 2 or 4 select this branch,
        ' and only for items whose 기본용규격 is positive.
        If MainUt.F특수업종(34) AndAlso ((mOutBuyJa = 2 Or mOutBuyJa = 4) And ItemUT.ItemRead("기본용규격", mComp, False, False) > 0) Then
            mBaseUnit = CInt(util.drVAL(CStr(ItemUT.ItemRead("기준단위", mComp, False, False)), True))
            ' A base unit of 0 divides by 1 to avoid division by zero, leaving the value
            ' unchanged.
            If mBaseUnit = 0 Then xDanga = xDanga / 1 Else xDanga = xDanga / mBaseUnit
        End If
        ' Defaults to True; only trade 50 replaces it, with the result of OilUtil.s50진도기업_3x규격환산,
        ' before it reaches make금액부가세.
        mChDanga = True
        '특수업종 분기
        If MainUt.F특수업종(41) Then
            Dim xTK As String() = Split(fpS.Cells(mRow, f.pos("품목사양", True, True)).Text, "*")
            ' The spec must have at least three "*" parts; CDec throws if any of the first three
            ' is not numeric.
            If xTK.Length >= 3 Then
                Dim [sTep] As String = ""
                Dim d1 As Decimal = CDec(xTK(0))
                Dim d2 As Decimal = CDec(xTK(1))
                Dim d3 As Decimal = CDec(xTK(2))
                ' Example: spec "100*1000*4" gives (50*50)*3.14*7.85*1000/1000000 = 61.6225 before
                ' util.ROUND.
                Dim d4 As Decimal = ((d1 / 2) * (d1 / 2)) * 3.14 * 7.85 * d2 / 1000000
                d4 = util.ROUND(d4, 0)
                [sTep] = util.TRA(d3, "정수", "", -1, -1).Trim & " EA × 개당 " & d4 & " KG"
                [sTep] = util.STRT([sTep], "", "")
                ' The rounded per-piece figure times the piece count becomes the row quantity.
                xDanga2 = d4 * d3
                fpS.Cells(mRow, f.pos("품목사양", True, True)).Text = [sTep]
                fpS.Cells(mRow, f.pos("품목사양", True, True)).Value = [sTep]
                xDanga = xDanga2
                fpS.Cells(mRow, f.pos("수량", True, True)).Text = util.TRA(xDanga, config.xxPICEA, "수량", -1, -1).TrimStart
            End If

        ElseIf MainUt.F특수업종(39) Then
            OilUtil.s7n39윈텍(mRow, "")
            mGumAmt = util.drVAL(fpS.Cells(mRow, f.pos("부가세", True, True)).Text, True)
        ElseIf MainUt.F특수업종(50) Then
            mChDanga = OilUtil.s50진도기업_3x규격환산(mRow)
            mSepAmt = util.drVAL(fpS.Cells(mRow, f.pos("금액", True, True)).Text, True)
        ElseIf MainUt.F특수업종(59) Then
            Dim nmb As Decimal, bErr As Boolean
            nmb = util.F사칙연산(mCode, bErr)
            ' The code's result replaces xDanga only when bErr stays False; otherwise the entered
            ' value is kept.
            If Not bErr = True Then
                xDanga = nmb
                fpS.Cells(mRow, f.pos("수량", True, True)).Text = util.TRA(nmb, config.xxPICEA, "수량", -1, -1).TrimStart
                fpS.Cells(mRow, f.pos("품목코드", True, True)).Text = mCode
                fpS.Cells(mRow, f.pos("품목코드", True, True)).Value = mCode
            End If
        ElseIf MainUt.F특수업종(30) Then
            If MainUt.BLIND대분류별할인률(mComp) = 11 Then
                Dim mBun() As String
                Dim mBon As Integer, mQty As Integer, nquantity As Integer
                ' Example: code "3*1000" splits into 3 and 1000; 1000/500 = 2, so mQty becomes 0
                ' and mBon 5, giving xDanga 5.
                If util.drAT("*", mCode, False) > 0 Then
                    mBun = util.drSPLIT(mCode, "*", 2, 1000)
                    mBon = util.drVAL(mBun(0).Trim, True)
                    mQty = util.drVAL(mBun(1).Trim, True)
                    ' Exactly 500 is not carried: "3*500" keeps mQty 500 and gives xDanga 3 + 1 =
                    ' 4, with spec "3본500매".
                    If mQty > 500 Then
                        nquantity = util.drINT(mQty / 500)
                        mQty = mQty - (nquantity * 500)
                        mBon = mBon + nquantity
                    End If
                    xDanga = mBon + mQty / 500
                Else
                    ' Without an asterisk, the whole count comes from CInt, which rounds half to
                    ' even, so 2.5 becomes 2 and the spec shows only 본.
                    mBon = CInt(xDanga)
                    mQty = 0
                End If
                mCode = util.TRA(xDanga, config.xxPICEA, "수량", -1, -1).TrimStart
                fpS.Cells(mRow, f.pos("수량", True, True)).Text = mCode
                fpS.Cells(mRow, f.pos("품목사양", True, True)).Text = util.StrIF(mBon > 0, mBon & "본", "") & util.StrIF(mQty > 0, mQty & "매", "")
                fpS.Cells(mRow, f.pos("품목사양", True, True)).Value = fpS.Cells(mRow, f.pos("품목사양", True, True)).Text
            End If
        End If
        ' In the trade 30 branch mCode was overwritten with the formatted quantity, so an asterisk
        ' in the original code no longer reaches the step below.
        Dim jPos2 As Integer = util.drAT("*", mCode, False)

        ' Trade 59 is skipped because its code was already evaluated as an expression above.
        If Not MainUt.F특수업종(59) Then  '수량 분기
            If jPos2 > 0 Then
                Dim mBir As Decimal = CDec(ItemUT.ItemRead("기준단가", mComp, False, False))
                xSuryang = util.drVAL(util.SUBS(mCode, 1, jPos2), True)
                xSuryang2 = util.drVAL(util.SUBS(mCode, jPos2 + 1, 10000000), True)
                ' Example: code "2*30" with 기준단가 12 gives 2 × 12 + 30 = 54.
                xDanga = (xSuryang * mBir) + xSuryang2
                fpS.Cells(mRow, f.pos("수량", True, True)).Text = util.TRA(xDanga, config.xxPICEA, "수량", -1, -1).TrimStart
            End If
        End If
        '단위, vol환산
        OilUtil.F단위컬럼레코드(mRow)

        ' Stock check runs only when cfgFJUNINP11 is 1 and the item is not a free item.
        If config.cfgFJUNINP11 = 1 And (Not DBUtil.isFREEITEM(mComp)) Then  '자유품목 제외사항 추가
            OilUtil.F재고부족검사(mComp, True)
        End If

        ' The cells written below use only the variables passed here, so the computed results
        ' reach the sheet only through these arguments.
        ILUTIL.make금액부가세(mOutBuyJa, mComp, xDanga, mGumAmt, mSepAmt, TOTPR, guraeVAT, mItemUnit, True, False, mChDanga, mCust, False)

        fpS.Cells(mRow, f.pos("수량", True, True)).Text = util.TRA(xDanga, config.xxPICEA, "수량", -1, -1).TrimStart
        fpS.Cells(mRow, f.pos("단가", True, True)).Value = mGumAmt
        fpS.Cells(mRow, f.pos("금액", True, True)).Text = util.TRA(mGumAmt, config.xxPICPR, "금액", -1, -1).TrimStart
        fpS.Cells(mRow, f.pos("부가세", True, True)).Text = util.TRG(mSepAmt, config.xxPICGUM, "부가세").TrimStart

        fpS.Cells(mRow, f.pos("총금액", True, True)).Text = util.TRG(TOTPR, config.xxPICVAT, "총금액").TrimStart
        ' The row is flagged "수정" only when F수량금액다름 returns True for the snapshot against the new
        ' values.
        If F수량금액다름(mOriOneItem, xDanga, mGumAmt, mSepAmt, TOTPR) = True Then  ' 수정유무 파악
            mUpdate = True
            fpS.Cells(mRow, f.pos("", True, True)).Text = "수정"
            ' The unit-column record is refreshed again only when the 단가 column header text
            ' contains "단가".
            If util.drAT("단가", fpS.ColumnHeader.Cells(0, f.pos("단가", True, True)).Text, False) > 0 Then OilUtil.F단위컬럼레코드(mRow)
        End If

        ' A new connection is opened and closed for each commission calculation.
        If is사원수수료입력 = True AndAlso mSa > 0 Then
            Dim conn As New OleDb.OleDbConnection(config.ConnStr)
            conn.Open()
            OilUtil.F사원수수료(conn, mRow, mSa, mComp, xDanga)
            conn.Close()
        End If
        GF_DISP(mRow, True, True)
        ' Set-sale handling needs a listed work kind, the 기본 numeric setting equal to 1, and the
        ' item's 수량체크 equal to 1 or 5.
        If (InWorkKind = 1 Or InWorkKind = 3 Or InWorkKind = 19 Or InWorkKind = 22) And CDec(util.cfg숫자("기본", "0", "")) = 1 And (ItemUT.ItemRead("수량체크", mComp, False, False) = 1 OrElse ItemUT.ItemRead("수량체크", mComp, False, False) = 5) Then

            Dim mBS As String = CStr(ItemUT.ItemRead("단위", mComp, False, False))
            ' Units ending in ";" are excluded from set-sale handling.
            If Not util.drRIGHT(mBS, 1) = ";" Then
                OilUtil.F셋트판매(True, 0, "", 1)
                is셋트판매처리 = True
            End If
        End If


    End Sub
    ''' <summary>
    ''' Holds the row's 품목사양 text, which JINE셀엔터 stores when cfgFWORK is 38.
    ''' </summary>
    Private aoec As String

    ''' <summary>
    ''' When 품목번호 is 0 it hands off to GoNextRow; otherwise it writes the code text back unchanged
    ''' and refreshes the row display.
    ''' </summary>
    Private Sub F품목코드재표시()
        Dim mRow As Integer
        mRow = fpS.ActiveRowIndex


        Dim mCode As String
        mCode = fpS.Cells(mRow, f.pos("품목코드", True, True)).Text
        If (fpS.Cells(mRow, f.pos("품목번호", True, True)).Value = 0) Then
            Call GoNextRow(True, False)
            Exit Sub
        Else
            fpS.Cells(mRow, f.pos("품목코드", True, True)).Text = mCode
            GF_DISP(mRow, True, True)
        End If
    End Sub
    ''' <summary>
    ''' mRow is captured before F품목코드재표시 runs; if F품목코드재표시 handed off to GoNextRow (품목번호 0), no column is
    ''' chosen here.
    ''' </summary>
    Private Sub JINE셀엔터()
        Dim mRow As Integer
        mRow = fpS.ActiveRowIndex
        Call F품목코드재표시()
        If (fpS.Cells(mRow, f.pos("품목번호", True, True)).Value = 0) Then Exit Sub
        ' In work mode 38 the spec text is saved and input always goes to 수량.
        If config.cfgFWORK = 38 Then
            Me.aoec = fpS.Cells(mRow, f.pos("품목사양", True, True)).Text
            Call F셀편집이동(mRow, f.pos("수량", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("수량", True, True)) Then
            Call F셀편집이동(mRow, f.pos("수량", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("단가", True, True)) Then
            Call F셀편집이동(mRow, f.pos("단가", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("단가 2", True, True)) Then
            Call F셀편집이동(mRow, f.pos("단가 2", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("총금액", True, True)) Then
            Call F셀편집이동(mRow, f.pos("총금액", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("품목사양", True, True)) Then
            Call F품목사양이동(False)

        ElseIf Not F셀잠김(mRow, f.pos("카드값제외", True, True)) Then
            Call F카드값제외이동()
        ElseIf Not F셀잠김(mRow, f.pos("사입점", True, True)) Then
            Call F사입점이동()

        Else
            Call F다음행이동()

        End If

    End Sub
    ''' <summary>
    ''' Holds the row's 품목사양 text, which VANDIS셀엔터 stores when cfgFWORK is 38.
    ''' </summary>
    Private aoed As String
    ''' <summary>
    ''' When GESAN셀이탈 returns True it goes to an empty row; otherwise it fills in the quantity and runs
    ''' the trade-39 conversion before moving on.
    ''' </summary>
    Private Sub MONEY셀엔터()
        Dim mRow As Integer, mQty As Decimal, mDqty As Decimal
        mRow = fpS.ActiveRowIndex
        Dim mGO As Boolean = False
        mGO = GESAN셀이탈()
        If mGO Then
            Call GoEmptyRow(-1)
        Else
            If Not F셀잠김(mRow, f.pos("수량", True, True)) Then
                mQty = util.drVAL(fpS.Cells(mRow, f.pos("수량", True, True)).Text, True)
                mDqty = util.drVAL(fpS.Cells(mRow, f.pos("부과수량", True, True)).Text, True)
                ' An empty or zero quantity becomes 1 before the conversion runs.
                If mQty = 0 Then
                    fpS.Cells(mRow, f.pos("수량", True, True)).Text = 1
                End If
                OilUtil.s7n39윈텍(mRow, aoeb)
                GF_DISP(mRow, True, True)
                If config.cfgFWORK = 38 Then
                    Call F셀편집이동(mRow, f.pos("품목코드", True, True))
                Else
                    Call F셀편집이동(mRow, f.pos("수량", True, True))
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recalculates the row through F행금액계산, then picks the next input column with the same fallback
    ''' chain as JINE셀엔터.
    ''' </summary>
    Private Sub NABG셀엔터()
        Dim mRow As Integer
        mRow = fpS.ActiveRowIndex
        Call F행금액계산()

        ' 수량2 is chosen only outside mode 38, when cfgFJUNINP5 is 5 or 6.
        If config.cfgFWORK <> 38 AndAlso Not F셀잠김(mRow, f.pos("수량", True, True)) AndAlso util.ASCAN(New Integer() {5, 6}, config.cfgFJUNINP5) > -1 Then
            Call F셀편집이동(mRow, f.pos("수량2", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("수량", True, True)) Then
            Call F셀편집이동(mRow, f.pos("수량", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("단가", True, True)) Then
            Call F셀편집이동(mRow, f.pos("단가", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("품목사양", True, True)) Then
            Call F품목사양이동(False)

        ElseIf Not F셀잠김(mRow, f.pos("카드값제외", True, True)) Then
            Call F카드값제외이동()
        ElseIf Not F셀잠김(mRow, f.pos("사입점", True, True)) Then
            Call F사입점이동()

        Else
            Call F다음행이동()

        End If
    End Sub
    ''' <summary>
    ''' Refreshes the row display and moves to 수량, then 단가, or calls F품목사양이동 when F셀잠김 returns True for
    ''' both.
    ''' </summary>
    Private Sub VANDIS셀엔터()
        Dim mRow, mComp As Integer
        mRow = fpS.ActiveRowIndex
        mComp = CInt(fpS.Cells(mRow, f.pos("품목", True, True)).Value)
        ' Without an item, control goes to F셀편집이동 on the item column and the rest of the method is
        ' skipped.
        If mComp = 0 Then Call F셀편집이동(mRow, f.pos("품목", True, True)) : Exit Sub
        GF_DISP(mRow, True, True)

        If config.cfgFWORK = 38 Then
            Me.aoed = fpS.Cells(mRow, f.pos("품목사양", True, True)).Text
            Call F셀편집이동(mRow, f.pos("수량", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("수량", True, True)) Then
            Call F셀편집이동(mRow, f.pos("수량", True, True))
        ElseIf Not F셀잠김(mRow, f.pos("단가", True, True)) Then
            Call F셀편집이동(mRow, f.pos("단가", True, True))
        Else
            Call F품목사양이동(False)

        End If
    End Sub
End Class
