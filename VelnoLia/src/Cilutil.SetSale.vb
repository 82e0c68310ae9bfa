Imports System.Data.OleDb
Imports VelnoLia.config

Partial Public Class Cilutil

    ''' <summary>
    ''' Expands the active row's finished or semi-finished item into one grid row per BOM part below
    ''' it. Parts are added only when is파트리스트생성 is True; otherwise just the set-row pricing and
    ''' total recalculation run. INDEX_NO 0 reads every BOM detail of the item, and any other value
    ''' reads only that BOM. 등록제조수량 divides each part quantity.
    ''' </summary>
    Public Sub F셋트판매(ByVal is파트리스트생성 As Boolean, _
                         ByVal INDEX_NO As Integer, _
                         Optional ByVal BOM명칭 As String = "",
                         Optional ByVal 등록제조수량 As Integer = 1)
        Dim cmd As OleDb.OleDbCommand

        Dim oRow As Integer
        Dim iCode As Integer
        Dim dQUN As Decimal
        Dim dPrice As Decimal, dGum As Decimal
        Dim iCount As Integer, nRow As Integer, sRow As Integer
        Dim iSCode As Integer

        ' The set row index is also kept in oOrow, because oRow later walks over the inserted part
        ' rows.
        oRow = oTio.fpS.ActiveRow.Index
        Dim oOrow As Integer = oTio.fpS.ActiveRow.Index
        With oTio.fpS
            iCode = .Cells(oRow, oTio.f.pos(자료.품번, True, True)).Value
            dQUN = .Cells(oRow, oTio.f.pos(자료.수량, True, True)).Value
            ' A blank or zero set quantity counts as 1, so parts still get their BOM quantity.
            dQUN = IIf(dQUN = 0, 1, dQUN)
        End With

        Dim ItemName As String = "", ItemSpec As String = ""
        Dim dGD As Decimal
        Dim rPRICE As Decimal, rGUM As Decimal, rVAT As Decimal

        Dim reader As OleDb.OleDbDataReader

        ' Rejects an empty item code and any item whose SUBYES type is neither 제품 nor 반제품.
        If iCode = 0 OrElse _
            ItemUT.ItemRead(품번.SUBYES, iCode, False, False) <> xSUBYES.제품 AndAlso _
            ItemUT.ItemRead(품번.SUBYES, iCode, False, False) <> xSUBYES.반제품 Then
            SIGN("해당품목은 제품 또는 반제품만 셋트판매 가능합니다.", 2)
            Exit Sub
        End If
        ' For work kinds 15, 16 and 20, the set row is marked: the work kind goes into 비고일자, the
        ' number becomes "매출1" and the text turns red.
        If oTio.InWorkKind = 15 Or oTio.InWorkKind = 16 Or oTio.InWorkKind = 20 Then
            With oTio.fpS
                .Cells(oRow, oTio.f.pos(순번작업장, True, True)).Text = "      "
                .Cells(oRow, oTio.f.pos(비고일자, True, True)).Text = oTio.InWorkKind
                .Cells(oRow, oTio.f.pos(자료.번호, True, True)).Text = "매출1"
                .Cells(oRow, 0, oRow, oTio.f.pos(자료.품명규격, True, True)).ForeColor = Color.Red
            End With
        End If

        Dim oConn As New OleDb.OleDbConnection(config.ConnStr)

        oConn.Open()

        ItemName = ItemUT.ItemReadFast(oConn, 품번.품명, iCode, False, False)
        ItemSpec = ItemUT.ItemReadFast(oConn, 품번.규격, iCode, False, False)

        If is파트리스트생성 Then
            cmd = oConn.CreateCommand

            If INDEX_NO = 0 Then
                cmd.CommandText = "SELECT * FROM [SANGSE] where GOD=" & iCode
            Else
                cmd.CommandText = "SELECT * FROM [SANGSE] where GOD=" & iCode & " and INDEX_NO=" & INDEX_NO
            End If

            reader = cmd.ExecuteReader
            ' Each entry is a two-element array holding the part item code and the part quantity
            ' per set.
            Dim dataList As New ArrayList

            While reader.Read
                dataList.Add(New Object() {reader.Item(상세.품번), reader.Item(상세.수량)})
            End While

            ' The reader is closed before oConn is reused for the item lookups in the loop.
            reader.Close()

            ' With no BOM parts, "Yes" runs on and the other answers exit. "No" also stores 1 so the prompt is
            ' skipped from then on. With that flag set to a nonzero value, the method runs on with
            ' zero part rows and recalculates totals only.
            If dataList.Count = 0 Then
                oConn.Close()
                If cfg숫자("셋트판매시_상세내역_없는경우_중단여부", "") = 0 Then
                    Select Case MsgBox("셋트판매하는 BOM에 해당하는 상세 부품내역이 존재하지 않습니다." & _
                                    vbCrLf & "셋트판매를 계속 진행하시겠습니까? " & _
                                    vbCrLf & vbCrLf & _
                           "- 예   : 셋트판매를 계속 진행합니다." & vbCrLf & _
                           "- 아니오: 향후 셋트판매 진행시 '셋트판매시 상세내역이 존재 하지 않는 경우'창을 띄우지 않습니다. 별도 설정변경 메뉴를 이용해 재설정가능 합니다.", MsgBoxStyle.YesNoCancel, "환경설정에 대해 알립니다.")

                        Case MsgBoxResult.Yes
                            ' 셋트판매를 계속 진행합니다.
                        Case MsgBoxResult.No
                            cfg("셋트판매시_상세내역_없는경우_중단여부", "1")
                            Exit Sub
                        Case Else
                            Exit Sub
                    End Select
                End If
            End If

            ' nRow is the last row index before rows are added, and sRow is the row directly under
            ' the set row.
            nRow = oTio.fpS.RowCount - 1
            sRow = oRow + 1

            Call oTio.Row증가(dataList.Count, True)

            oTio.mUpdate = True

            ' Part i lands at sRow + i, so parts keep the order the reader returned them in.
            For iCount = 0 To dataList.Count - 1
                iSCode = dataList(iCount)(0)
                oRow = sRow + iCount
                ' Rows are copied down one position from the bottom up, so each row is copied
                ' before it is overwritten.
                For j = nRow + iCount To oRow Step -1
                    For k = 0 To oTio.fpS.ColumnCount - 1
                        oTio.fpS.Cells(j + 1, k).Value = oTio.fpS.Cells(j, k).Value
                    Next
                Next
                oTio.fpS.Cells(oRow, oTio.f.pos(순번작업장, True, True)).Text = ItemUT.ItemReadFast(oConn, 품번.단위, iSCode, False, False)

                If config.cfgFWORK = 38 Then
                    oTio.fpS.Cells(oRow, oTio.f.pos(자료.품명규격, True, True)).Text = ItemUT.ItemReadFast(oConn, 품번.품명, iSCode, False, False) + "_" + ItemUT.ItemReadFast(oConn, 품번.규격, iSCode, False, False)
                Else
                    oTio.fpS.Cells(oRow, oTio.f.pos(자료.품명규격, True, True)).Text = ItemUT.ItemReadFast(oConn, 품번.품명, iSCode, False, False)
                End If

                oTio.fpS.Cells(oRow, oTio.f.pos(자료.규격, True, True)).Text = ItemUT.ItemReadFast(oConn, 품번.규격, iSCode, False, False)
                ' Example: set quantity 2, BOM part quantity 3 and 등록제조수량 1 give 6. With 등록제조수량 2
                ' the result is 3.
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.수량, True, True)).Text = TRA(dQUN * dataList(iCount)(1) / 등록제조수량, xxPICEA)
                ' Price, amount and VAT are computed only when this setting is 2. Otherwise the
                ' values from the previous part, or zero for the first part, are written. The
                ' pricing quantity is not divided by 등록제조수량.
                If cfg숫자("여는내역서에서_제조수량별곱하기적용", "") = 2 Then
                    Dim nQUNx As Decimal, nPx As Decimal = 0, nGx As Decimal = 0, nVx As Decimal = 0
                    Dim nVAT적용구분 As Integer

                    nQUNx = dQUN * dataList(iCount)(1)
                    ILUTIL.PriceConv(oConn, oRow, oTio.mDate, oTio.InWorkKind, iSCode, oTio.mCust, nQUNx, nPx, 0,
                              oTio.mJi, oTio.mSa, wss, True, False, False, Nothing)
                    ' The price is formatted with the price picture and parsed back, so the amount
                    ' uses the displayed precision.
                    rPRICE = drVAL(TRA(nPx, xxPICPR, "", -1, -1), True)
                    rGUM = nQUNx * rPRICE
                    ' The VAT type comes from the set item, not the part. Types 1 and 3, or slip
                    ' VAT mode 1, give zero VAT.
                    nVAT적용구분 = ItemUT.ItemReadFast(oConn, 품번.SUBSAT, iCode, False, False)
                    If nVAT적용구분 = 1 Or nVAT적용구분 = 3 Or oTio.guraeVAT = 1 Then
                        rVAT = 0
                    ElseIf cfgFJUN_GUM >= 4 Or oTio.guraeVAT >= 2 Then
                        ILUTIL.make금액부가세(oTio.InWorkKind, iCode, dQUN, rPRICE, rGUM, rVAT,
                                              oTio.guraeVAT, nVAT적용구분, False, False, True, 0, False)
                    Else
                        rVAT = drINT(rGUM * svFBUGA)
                    End If
                End If
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.단가, True, True)).Text = TRA(rPRICE, xxPICPR, "", -1, -1)
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.금액, True, True)).Text = TRG(rGUM, xxPICGUM, "")
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.부가세, True, True)).Text = TRG(rVAT, xxPICVAT)

                ' The memo records the set quantity, set code, name, spec and BOM name, so each
                ' part row points back to its set.
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.적요, True, True)).Text = TRA(dQUN, xxPICEA, "", -1, -1).Trim &
                                                                   " EA == " & iCode & "_" & ItemName.Trim & "_" & ItemSpec.Trim & "(" & BOM명칭
                oTio.fpS.Cells(oRow, oTio.f.pos(가격, True, True)).Text = oTio.fpS.Cells(oRow, oTio.f.pos(거래처, True, True)).Text
                oTio.fpS.Cells(oRow, oTio.f.pos(비고추가, True, True)).Text = ""

                oTio.fpS.Cells(oRow, oTio.f.pos(자료.번호, True, True)).Text = oTio.mJunNo
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.순서, True, True)).Text = 0
                ' Work kind 15 maps to sales type 99, kinds 16 and 20 map to 98, and any other
                ' kind is stored as it is.
                If oTio.InWorkKind = 15 Then
                    oTio.fpS.Cells(oRow, oTio.f.pos(매출구분, True, True)).Text = 99
                ElseIf oTio.InWorkKind = 16 Or oTio.InWorkKind = 20 Then
                    oTio.fpS.Cells(oRow, oTio.f.pos(매출구분, True, True)).Text = 98
                Else
                    oTio.fpS.Cells(oRow, oTio.f.pos(매출구분, True, True)).Text = oTio.InWorkKind
                End If
                ' Sums part quantity times the part's 할당 value. This sum becomes the set row's
                ' unit price below.
                If cfg숫자("파트리스트생성_셋트판매시_제조수량적용여부", "") = 1 Then
                    dGD = dGD + (dataList(iCount)(1) * ItemUT.ItemReadFast(oConn, 품번.할당, iSCode, False, False))
                End If
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.거래처, True, True)).Text = oTio.mCust
                oTio.fpS.Cells(oRow, oTio.f.pos(비고일자, True, True)).Text = oTio.mSa

                oTio.GF_DISP(oRow, False, True)

                ' With no branch, the set code is stored negated. For example, set 1234 writes
                ' -1234.
                If oTio.mJi = 0 Then
                    oTio.fpS.Cells(oRow, oTio.f.pos(지점, True, True)).Text = iCode * (-1)
                Else
                    oTio.fpS.Cells(oRow, oTio.f.pos(지점, True, True)).Text = oTio.mJi
                End If
                ' The part code is written after GF_DISP, so the display pass runs before the row
                ' holds its item code.
                oTio.fpS.Cells(oRow, oTio.f.pos(자료.품번, True, True)).Text = iSCode
                Call F단위컬럼레코드(oRow)

                ' Locks the finished part row.
                oTio.Lock쉬트(oRow, oRow, -1)
            Next
        End If

        oConn.Close()

        ' The set row gets the summed part value as its unit price. Example: dGD 1500 and quantity
        ' 2 give an amount of 3000.
        If cfg숫자("파트리스트생성_셋트판매시_제조수량적용여부", "") = 1 Then
            oTio.mUpdate = True
            dPrice = dGD
            dGum = dQUN * dPrice
            ' VAT rounding follows the settings: two decimals when svGUMSOSU is at least 1;
            ' otherwise round to a whole number when svFBANOL is 1 or less, use 소수올림 when it is 3,
            ' and use drINT for any other value.
            If config.svGUMSOSU >= 1 Then
                rVAT = ROUND(dGum * svFBUGA, 2)
            Else
                If config.svFBANOL <= 1 Then
                    rVAT = ROUND(dGum * svFBUGA, 0)
                ElseIf config.svFBANOL = 3 Then
                    rVAT = 소수올림(dGum * svFBUGA)
                Else
                    rVAT = drINT(dGum * svFBUGA)
                End If
            End If
            ' oOrow is used because oRow now points at the last part row.
            oTio.fpS.Cells(oOrow, oTio.f.pos(단가, True, True)).Text = TRA(dPrice, xxPICPR)
            oTio.fpS.Cells(oOrow, oTio.f.pos(금액, True, True)).Text = TRG(dGum, xxPICGUM)
            oTio.fpS.Cells(oOrow, oTio.f.pos(부가세, True, True)).Text = TRG(rVAT, xxPICVAT, "")
            oTio.fpS.Cells(oOrow, oTio.f.pos(적요, True, True)).Text = " EA !! 셋트제품을 개별부품으로 분리판매"

            oTio.GF_DISP(oOrow, False, True)
        End If

        ' Totals are recalculated over the whole sheet before they are displayed and the set
        ' operation is marked finished.
        oTio.SCR_SUM전체재계산()

        oTio.SumDisp(False)

        Call oTio.Go셋트처리작업완료()

    End Sub


End Class
