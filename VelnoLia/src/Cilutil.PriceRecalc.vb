Imports System.Data.OleDb
Imports FarPoint.Win
Imports Protection



Partial Public Class Cilutil
    '=========================================================
    '=========================================================
    Public Sub F단가재계산할인율(ByVal 할인율 As Decimal)
        ' Applies a percentage discount to the unit price of every selected grid row whose code in
        ' the JooNo column is positive, then rebuilds that row's amount and VAT, and refreshes the
        ' slip totals once at the end. For example, a price of 1000 with 할인율 10 becomes 1000 * 90
        ' / 100 = 900; 할인율 0 leaves prices unchanged and 100 sets them to zero.
        Dim connC As OleDbConnection
        Dim JooNo As Integer
        Dim aU As Decimal, aV As Decimal
        Dim I As Integer, int_itemCode As Integer, aU_org As Decimal, aVAT As Decimal, avAT_org As Decimal

        ' Unless this check passes, the whole recalculation is skipped without any message.
        If Not Protector.Check(10312) Then Exit Sub

        oTio.Cursor = Cursors.WaitCursor
        ' One connection is opened for the whole loop and reused for every item lookup, then
        ' closed after the last row.
        connC = New OleDbConnection(ConnStr) : Connc.Open()
        For I = 0 To oTio.fpS.RowCount - 1
            ' The row's values are read before the selection test, so every row is read even when
            ' it is then skipped.
            JooNo = oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891798), True, True)).Value
            aU_org = oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891810), True, True)).Value
            aU = oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891818), True, True)).Value
            aV = oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891832), True, True)).Value
            aVAT = oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891842), True, True)).Value
            ' The VAT as it stood in the grid is kept so that work kind 19 below can restore it.
            avAT_org = aVAT
            '---------------------------------------------------------------------
            If JooNo > 0 AndAlso oTio.fpS.IsSelected(I, 0) Then 'JooNo>0
                '-----------------------------
                aU = (aU * (100 - 할인율)) / 100
                ' The discounted price is formatted by TRA with the price picture xxPICPR and
                ' converted back by drVAL, so the value stored and multiplied is the one the price
                ' text shows. The amount is then aU_org times this price, e.g. 3 * 900 = 2700.
                aU = drVAL(TRA(aU, xxPICPR, Protector.GetString(1891852), -1, -1), True)

                '-----------------------------
                aV = (aU_org * aU)
                '-----------------------------------------------
                int_itemCode = ITEMreadFAST(connC, Protector.GetString(1891858), JooNo, False, False)

                '-------------------------------------
                If int_itemCode = 1 Or int_itemCode = 3 Or oTio.guraeVAT = 1 Then
                    ' Item classes 1 and 3, or a customer VAT type of 1, carry no tax; Nothing
                    ' assigned to a Decimal gives 0.
                    aVAT = Nothing
                ElseIf (cfgFJUN_GUM >= 4) Or (oTio.guraeVAT >= 2) Then
                    ' Settings at or above these thresholds hand the VAT to make금액부가세 instead of
                    ' applying svFBUGA here; the branches are tested in order and the first match
                    ' wins.
                    make금액부가세(oTio.InWorkKind, JooNo, aU_org, aU, aV, aVAT, oTio.guraeVAT, int_itemCode, False, False, True, 0, False)
                ElseIf svGUMSOSU >= 1 Then
                    ' Otherwise VAT is the amount times svFBUGA, kept to two decimals when
                    ' svGUMSOSU is set; an amount of 2700 with svFBUGA of 0.1 gives 270.
                    aVAT = ROUND(aV * svFBUGA, 2)
                ElseIf svFBANOL <= 1 Then
                    ' Without decimals, an svFBANOL of 0 or 1 rounds to a whole number, 3 uses
                    ' 소수올림 and any other value uses drINT.
                    aVAT = ROUND(aV * svFBUGA, 0)
                ElseIf svFBANOL = 3 Then
                    aVAT = 소수올림(aV * svFBUGA)
                Else
                    aVAT = drINT(aV * svFBUGA)
                End If
                '-------------------------------------
                Select Case (oTio.InWorkKind)
                    ' This override runs after the tax branches, so for these work kinds it always
                    ' wins: kind 19 keeps the VAT the row already had and the listed kinds get
                    ' zero.
                    Case (19)
                        aVAT = avAT_org
                    Case (10), (17), (18), (26), (27)
                        aVAT = Nothing
                End Select
                '-------------------------------------
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891868), True, True)).Text = TRA(aU_org, xxPICEA, Protector.GetString(1891876), -1, -1)
                ' Each cell gets formatted text first and the raw number after, through the same
                ' column lookups, so the display and the value match.
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891882), True, True)).Text = TRA(aU, xxPICPR, Protector.GetString(1891890), -1, -1)
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891896), True, True)).Text = TRG(aV, xxPICGUM, Protector.GetString(1891904))
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891910), True, True)).Text = TRG(aVAT, xxPICVAT, Protector.GetString(1891920))
                '------------------------------------------
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891926), True, True)).Value = aU_org
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891934), True, True)).Value = aU
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891948), True, True)).Value = aV
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891958), True, True)).Value = aVAT
                '-----------------------------------------------
                oTio.mUpdate = True
                ' mUpdate marks the slip as changed, and this column gets a fixed marker text
                ' before GF_DISP redraws the row.
                oTio.fpS.Cells(I, oTio.f.pos(Protector.GetString(1891968), True, True)).Text = Protector.GetString(1891980)
                oTio.GF_DISP(I, False, True)     '데이터 표시
                ' Centring the row and pumping messages lets the user watch progress on long
                ' slips; the wait cursor is reset only after the loop.
                oTio.fp.ShowRow(0, I, FarPoint.Win.Spread.VerticalPosition.Center)
                Application.DoEvents()
            End If '=====================
        Next
        Connc.Close()
        ' Totals are rebuilt once for the whole slip after all rows are done, then shown.
        oTio.SCR_SUM전체재계산()
        oTio.SumDisp(False)
        oTio.Cursor = Cursors.Arrow
    End Sub
    '=========================================================
    Public Sub F단가재처리(Optional ByVal is처음부터 As Boolean = False, Optional ByVal is전체 As Boolean = False, Optional ByVal is확인 As Boolean = True, Optional ByVal is완료메시지 As Boolean = True, Optional ByVal is임의단가입력 As Boolean = False)
        '            is전체 : 필터링이 되어 있어도 전체를 조정
        '            is처음부터 : selected row에서부터 조정하는 것이 아니라 전체를 조정

        Dim connC As OleDbConnection, aUT As Decimal
        ' Sets unit prices on grid rows with a positive code. The new price is either one price
        ' the user types in or the price PriceConv works out for the row. Amount and VAT are then
        ' rebuilt exactly as in F단가재계산할인율. is전체 and is처음부터 choose the rows, is확인 asks first and
        ' is완료메시지 reports when done.
        Dim JooNo As Integer
        Dim aU As Decimal, aV As Decimal
        Dim I As Integer, int_itemCode As Integer, aU_org As Decimal, aVAT As Decimal, avAT_org As Decimal
        Dim selected_rowidx As Integer, stpos As Integer, endpos As Integer, savePic As Decimal

        ' Returns at once, before any prompt, when this check returns True.
        If Protector.Check(10316) Then Exit Sub

        ' The active row drives both the row range and the selection added below.
        selected_rowidx = oTio.fpS.ActiveRowIndex

        '-----------------------------------------------
        If is전체 = False Then
            ' Unless is전체 is set, an unselected active row is added to the selection, so the
            ' command acts on the current row even when nothing was selected.
            If oTio.fpS.IsSelected(selected_rowidx, 0) = False Then
                oTio.fpS.AddSelection(selected_rowidx, 0, 1, 1)
            End If
        End If
        '-----------------------------------------------
        If is확인 Then
            ' Answering No leaves before the cursor changes or a connection opens, so nothing
            ' needs undoing.
            If MsgBox(Protector.GetString(1891992), MsgBoxStyle.YesNo, Protector.GetString(1892040)) = MsgBoxResult.No Then Exit Sub
        End If
        '-------------------------------------------------
        If is임의단가입력 Then
            ' The typed price is read once with the price picture and used for every row; if the
            ' entry fails, the method ends.
            If DATAREAD숫자(Protector.GetString(1892056), savePic, xxPICPR) = False Then
                Exit Sub
            End If
        End If
        '-------------------------------------------------

        oTio.Cursor = Cursors.WaitCursor

        ' With is처음부터, rows 0 to the active row are all processed whatever their selection, e.g.
        ' active row 4 gives rows 0 to 4. Otherwise every row is scanned and the selection test
        ' below filters them.
        stpos = 0
        If is처음부터 = True Then
            endpos = selected_rowidx
        Else
            endpos = oTio.fpS.RowCount - 1
        End If
        connC = New OleDbConnection(ConnStr) : connC.Open()

        단가재계산_해당전표이전정보 = oTio.mDate & Protector.GetString(1892078) & drSTR(oTio.mJunNo, 4)
        ' 단가재계산_해당전표이전정보 holds a key built from the slip date and number only while this loop
        ' runs, and is reset to empty after it.
        For I = stpos To endpos
            selected_rowidx = I
            JooNo = oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892084), True, True)).Value
            '---------------------------------------------------------------------
            If JooNo > 0 Then
                ' Unselected rows go to NextI only when neither is처음부터 nor is전체 is set; the empty
                ' branch lets is전체 take every row.
                If is처음부터 = False Then
                    If is전체 = True Then
                    ElseIf oTio.fpS.IsSelected(I, 0) = False Then
                        GoTo NextI
                    End If
                End If


                '-----------------------------
                aU_org = oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892096), True, True)).Value
                ' When either setting equals 5 or 6, aUT is read from the grid and passed to
                ' PriceConv; otherwise PriceConv gets 0.
                If cfg숫자(Protector.GetString(1892104), Protector.GetString(1892128), "") = 5 Or cfg숫자(Protector.GetString(1892134), Protector.GetString(1892158), "") = 6 Then '현장일 경우는 매입단가로 계산
                    aUT = oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892164), True, True)).Value
                Else
                    aUT = 0
                End If
                ' aV is overwritten below, while aVAT is kept so that work kind 19 can restore it.
                aV = oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892178), True, True)).Value
                aVAT = oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892188), True, True)).Value
                avAT_org = aVAT
                '-----------------------------------------------

                If is임의단가입력 Then
                    aU = savePic
                Else
                    ' PriceConv receives this row's index, the slip date, work kind, customer,
                    ' aU_org, aUT, oTio.mJi and oTio.mSa; aU then goes through the same TRA and
                    ' drVAL rounding as a typed price.
                    Call PriceConv(connC, selected_rowidx, oTio.mDate, oTio.InWorkKind, JooNo, oTio.mCust, aU_org, aU, aUT, oTio.mJi, oTio.mSa, wss, True, False, False, Nothing)
                End If
                '---------------------
                aU = drVAL(TRA(aU, xxPICPR, Protector.GetString(1892198), -1, -1), True)

                '-----------------------------
                aV = (aU_org * aU)
                '-----------------------------------------------
                int_itemCode = ITEMreadFAST(connC, Protector.GetString(1892204), JooNo, False, False)

                '-------------------------------------
                If int_itemCode = 1 Or int_itemCode = 3 Or oTio.guraeVAT = 1 Then
                    aVAT = Nothing
                ElseIf (cfgFJUN_GUM >= 4) Or (oTio.guraeVAT >= 2) Then
                    ' Same tax rules as the discount method; changing one without the other makes
                    ' the two commands disagree.
                    make금액부가세(oTio.InWorkKind, JooNo, aU_org, aU, aV, aVAT, oTio.guraeVAT, int_itemCode, False, False, True, 0, False)
                ElseIf svGUMSOSU >= 1 Then
                    aVAT = ROUND(aV * svFBUGA, 2)
                ElseIf svFBANOL <= 1 Then
                    aVAT = ROUND(aV * svFBUGA, 0)
                ElseIf svFBANOL = 3 Then
                    aVAT = 소수올림(aV * svFBUGA)
                Else
                    aVAT = drINT(aV * svFBUGA)
                End If
                '-------------------------------------
                Select Case (oTio.InWorkKind)
                    ' Same work-kind override as in the discount method, applied after the tax
                    ' branches.
                    Case (19)
                        aVAT = avAT_org
                    Case (10), (17), (18), (26), (27)
                        aVAT = Nothing
                End Select
                '-------------------------------------
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892214), True, True)).Text = TRA(aU_org, xxPICEA, Protector.GetString(1892222), -1, -1)
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892228), True, True)).Text = TRA(aU, xxPICPR, Protector.GetString(1892236), -1, -1)
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892242), True, True)).Text = TRG(aV, xxPICGUM, Protector.GetString(1892250))
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892256), True, True)).Text = TRG(aVAT, xxPICVAT, Protector.GetString(1892266))
                '------------------------------------------
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892272), True, True)).Value = aU_org
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892280), True, True)).Value = aU
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892294), True, True)).Value = aV
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892304), True, True)).Value = aVAT
                '-----------------------------------------------
                oTio.mUpdate = True
                ' The row is marked as changed, redrawn and scrolled into view before the loop
                ' moves on.
                oTio.fpS.Cells(selected_rowidx, oTio.f.pos(Protector.GetString(1892314), True, True)).Text = Protector.GetString(1892326)
                oTio.GF_DISP(selected_rowidx, False, True)     '데이터 표시
                oTio.fp.ShowRow(0, selected_rowidx, FarPoint.Win.Spread.VerticalPosition.Center)
                Application.DoEvents()
            End If '=====================
' Skipped rows jump here, bypassing the cell writes, the redraw and the change mark.
NextI:
        Next
        단가재계산_해당전표이전정보 = ""
        ' The connection is closed and the totals are rebuilt only after every row in the range is
        ' done.
        connC.Close()
        oTio.SCR_SUM전체재계산()
        oTio.SumDisp(False)
        oTio.Cursor = Cursors.Arrow
        ' Callers that run several passes in a row can pass False to suppress the completion
        ' notice from SIGN.
        If is완료메시지 Then
            SIGN(Protector.GetString(1892338), 2, Protector.GetString(1892354), True, False, True)
        End If
    End Sub
    '=========================================================
End Class
