Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Imports VelnoLia.common
Imports VelnoLia.util
Imports VelnoLia.util_Farpoint
Imports VelnoLia.DBUtil
Imports VelnoLia.config
Imports VelnoLia.ILUTIL
Imports VelnoLia.ItemUT

Partial Public Class ILMAIN
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ctm화일쓰기_Click reads wmc(j)(k) and wmd(j)(k) for every k below fpS.ColumnCount. Each entry must
    ''' therefore be indexable that far, and wmd must have at least as many entries as wmc.
    ''' </summary>
    Private wmc As New ArrayList, wmd As New ArrayList
    ''' <summary>
    ''' Rebuilds quantity, price, supply amount and VAT for the active record. It starts from the
    ''' cell values, looks up the purchase source from the site or customer, and sends everything
    ''' through make금액부가세. It calls F다음칸이동 only when a is True.
    ''' </summary>
    Sub F금액부가세재계산(Optional a As Boolean = True)
        If en("8pOAumtjfrxFx1") Then Exit Sub

        ' Every cell below is addressed through L1(r) or L2(r), using this r derived from the
        ' active row.
        Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
        Dim dt As Integer
        Dim qmt As String = fpS.Cells(L2(r), f2.pos("자재분류코드", True, True)).Text
        ' An empty cell's Value converts to 0 as an Integer, and the checks below treat 0 as "not
        ' set".
        Dim toXja As Integer = fpS.Cells(L1(r), f.pos("fobXJ", True, True)).Value
        Dim prjXja As Integer = fpS.Cells(L1(r), f.pos("fobPJ", True, True)).Value
        Dim reoXja As Integer = fpS.Cells(L1(r), f.pos("fobIG", True, True)).Value
        Dim irmGB As Integer = fpS.Cells(L1(r), f.pos("fobJS", True, True)).Value
        Dim qty As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("수량", True, True)).Text, True)
        Dim dan As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("단가", True, True)).Text, True)
        Dim gong As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text, True)
        Dim vat As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text, True)

        ' Codes 22 and 23 take the lookup from the 현장 record keyed by prjXja, and every other code
        ' uses the 거래처 record keyed by toXja. When the chosen key is 0, dt stays 0.
        If irmGB = 22 Or irmGB = 23 Then
            If prjXja > 0 Then dt = GuraeRead("select 구매처 from 현장 where 자료번호 = ", prjXja, False, False)
        Else
            If toXja > 0 Then dt = GuraeRead("select 구매처 from 거래처 where 자료번호 = ", toXja, False, False)
        End If

        ' With no item code there is nothing to price, so focus moves to the category-code cell in
        ' edit mode and no cell is changed.
        If reoXja = 0 Then
            fpS.SetActiveCell(L2(r), f2.pos("자재분류코드", True, True))
            fp.EditMode = True
            Exit Sub
        End If
        Dim 단위 As Integer = ItemRead("select 단위 from 자재분류 where 코드=", reoXja, False, False)

        ' Under work mode 34 with code 2 or 4 and a nonzero 환율, the quantity is divided by the
        ' category's 구매금액. For example, 120 with 구매금액 12 becomes 10. A 구매금액 of 0 makes the Decimal
        ' division throw.
        If config.cfgFWORK = 34 AndAlso (irmGB = 2 Or irmGB = 4) AndAlso reoXja > 0 AndAlso ItemRead("select 환율 from 자재분류 where 코드=", reoXja, False, False) > 0 Then
            qty = qty / drVAL(ItemRead("select 구매금액 from 자재분류 where 코드=", reoXja, False, False), True)
        End If

        ' The 자재분류코드 text is split at the position drAT returns. The leading part counts whole
        ' units multiplied by the category's 단위, and the rest is added as-is: parts 3 and 5 with
        ' 단위 12 give 41. When drAT returns 0, the whole text is the remainder. This replaces qty,
        ' including any result of the step above.
        If config.cfg단위컬럼 = 2 AndAlso reoXja > 0 Then
            Dim dkg As Integer = ItemRead("select 단위 from 자재분류 where 코드=", reoXja, False, False)
            Dim lNN As Integer = drAT("gbASD", qmt, False)
            Dim mytmp1, mytmp2 As Decimal
            If lNN = 0 Then
                mytmp1 = 0
                mytmp2 = drVAL(qmt, True)
            Else
                mytmp1 = drVAL(SUBS(qmt, 1, lNN), True)
                mytmp2 = drVAL(SUBS(qmt, lNN + 1, 10000000), True)
            End If
            qty = mytmp1 * dkg + mytmp2
        End If

        ' The cells written below take their values from qty, dan, gong and vat as they stand
        ' after this call.
        make금액부가세(irmGB, reoXja, qty, dan, gong, vat, dt, 단위, True, False, True, 0, False)

        fpS.Cells(L2(r), f2.pos("수량", True, True)).Text = TRA(qty, config.xxPICEA)
        fpS.Cells(L2(r), f2.pos("단가", True, True)).Value = dan
        fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text = gong
        fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text = vat
        F행계산(r, True)
        If a = True Then F다음칸이동()
    End Sub
    ''' <summary>
    ''' Runs only when en passes. It prices the record from its 재료 item and then writes the four
    ''' amount cells.
    ''' </summary>
    Sub F재료단가적용(Optional a As Boolean = True)
        If en("8pOAumtjfrxFx4") Then
            Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
            Dim reoXja As Integer = fpS.Cells(L1(r), f.pos("fobIG", True, True)).Value
            Dim IrmGB As Integer = fpS.Cells(L1(r), f.pos("fobRe", True, True)).Value
            Dim toXja As Integer = fpS.Cells(L1(r), f.pos("fobSD", True, True)).Value
            Dim prjXja As Integer = fpS.Cells(L1(r), f.pos("fobPJ", True, True)).Value
            Dim qty As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("수량", True, True)).Text, True)
            Dim dan As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("단가", True, True)).Text, True)
            Dim gong As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text, True)
            Dim vat As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text, True)

            If reoXja = 0 Then
                fpS.SetActiveCell(L2(r), f2.pos("자재코드", True, True))
                fp.EditMode = True
                Exit Sub
            End If

            Dim dt As Integer
            If IrmGB = 22 Or IrmGB = 23 Then
                ' Here dt carries the 단가구분 of the site or customer rather than a purchase source.
                If prjXja > 0 Then dt = GuraeRead("select 단가구분 from 현장 where 자료번호 = ", prjXja, False, False)
            Else
                If toXja > 0 Then dt = GuraeRead("select 단가구분 from 거래처 where 자료번호 = ", toXja, False, False)
            End If

            Dim 단위 As Integer
            Dim fbv, fbw, jepO_dan As Decimal
            If reoXja > 0 Then
                단위 = ItemRead("select 단위 from 재료 where 자료번호=", reoXja, False, False)
                Dim 입고가 As Decimal = ItemRead("select 입고가 from 재료 where 자료번호=", reoXja, False, False)
                fbv = ItemRead("select 부피 from 재료 where 자료번호=", reoXja, False, False)
                fbw = ItemRead("select 무게 from 재료 where 자료번호=", reoXja, False, False)
                jepO_dan = ItemRead("select a출고가 from 재료 where 자료번호=", reoXja, False, False)
            End If
            ' s holds only when cfgOUTA is 1 and the entered price is below the item's 부피 value.
            Dim s As Boolean = config.cfgOUTA = 1 And dan < fbv
            Dim gbList() As Integer = {1, 3, 14, 19, 22}
            ' When ASCAN finds the code in gbList and ChkPass fails, the price is replaced by the
            ' item's 무게 value. For example, with cfgOUTA 1, dan 800, 부피 1000 and code 3, dan
            ' becomes 무게.
            If s And ASCAN(gbList, IrmGB) > -1 And Not config.ChkPass("B단가", 36, "") Then dan = fbw
            ' This only warns. With 출고가 1000 and dan 1200, the box shows 출고가 and dan stays 1200.
            If config.cfgSOBIGA = 0 And jepO_dan > 0 And dan > jepO_dan Then
                MsgBox("출고가  " & TRA(jepO_dan, config.xxPICPR), MsgBoxStyle.Information)
            End If
            make금액부가세(IrmGB, reoXja, qty, dan, gong, vat, dt, 단위, False, True, True, 0, False)
            fpS.Cells(L2(r), f2.pos("수량", True, True)).Text = qty
            fpS.Cells(L2(r), f2.pos("단가", True, True)).Text = dan
            fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text = gong
            fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text = vat
            F행계산(r, True)
            If a = True Then F다음칸이동()
        End If
    End Sub
    Sub wqd(Optional a As Boolean = True)
        If en("8pOAumtjfrxFx5") Then
            Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
            Dim qm, irmGB As Integer
            irmGB = fpS.Cells(L1(r), f.pos("fobIG", True, True)).Value
            Dim toXja As Integer = fpS.Cells(L1(r), f.pos("fobSD", True, True)).Value
            Dim prjXja As Integer = fpS.Cells(L1(r), f.pos("fobPJ", True, True)).Value
            qm = fpS.Cells(L1(r), f.pos("fobRe", True, True)).Value
            Dim qty As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("수량", True, True)).Text, True)
            Dim dan As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("단가", True, True)).Text, True)
            Dim gong As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text, True)
            Dim vat As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text, True)

            ' Array.IndexOf gives -1 when qm is absent. A listed discount code clears the price
            ' cells, moves focus to ilJrX and skips every recalculation.
            If Array.IndexOf(config.x특수목적_할인품목코드, qm) > -1 Then
                fpS.Cells(L2(r), f2.pos("단가", True, True)).Text = ""
                fpS.Cells(L2(r), f.pos("G002", True, True)).Text = ""
                fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text = ""
                fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text = TRG(gong, config.xxPICGUM, "SaDgHmW")
                fpS.Cells(L2(r), f2.pos("원부구분", True, True)).Text = ""
                fpS.SetActiveCell(L1(r), f.pos("ilJrX", True, True))
                fp.EditMode = True
                Exit Sub
            End If

            ' With no 구분 code, F다음줄이동(False, False) runs and nothing is recomputed.
            If irmGB = 0 Then
                F다음줄이동(False, False)
                Exit Sub
            End If

            Dim 단위 As Integer
            If irmGB = 22 Or irmGB = 23 Then
                If prjXja > 0 Then 단위 = GuraeRead("r2IHOSHwUH7Sa", prjXja, False, False)
            Else
                If toXja > 0 Then 단위 = GuraeRead("rdGdkJVOPak4I2", toXja, False, False)
            End If

            Dim 단가구분, 사입제 As Integer
            ' Amounts are recomputed only for a positive qm. Otherwise the values read from the
            ' cells are only reformatted and written back.
            If qm > 0 Then
                단가구분 = ItemRead("model단가구분", qm, False, False)
                사입제 = ItemRead("model사입제", qm, False, False)
                make금액부가세(irmGB, qm, qty, dan, gong, vat, 단위, 단가구분, False, False, True, 0, False)
            End If
            ' For code 11 with zero VAT on a site whose acc대분류 is 33, VAT is carved out of the
            ' supply amount at the 비율 percentage. gong 11000 with 비율 10 gives vat 1100 and gong
            ' 9900, so the total stays 11000.
            If irmGB = 11 AndAlso vat = 0 AndAlso prjXja > 0 Then
                If GuraeRead("acc대분류", prjXja, False, False) = 33 Then
                    vat = gong * GuraeRead("select 비율 from acc세부분류 where 자료번호=", prjXja, False, False) / 100
                    gong = gong - vat
                End If
            End If
            ' Each amount is written as text, formatted with the configured display pattern for
            ' its kind.
            fpS.Cells(L2(r), f2.pos("수량", True, True)).Text = TRA(qty, config.xxPICEA)
            fpS.Cells(L2(r), f2.pos("단가", True, True)).Text = TRA(dan, config.xxPICPR)
            fpS.Cells(L2(r), f2.pos("공급가", True, True)).Text = TRG(gong, config.xxPICGUM)
            fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text = TRG(vat, config.xxPICGUM)
            F행계산(r, True)
            If a = True Then F다음칸이동()
        End If
    End Sub
    ''' <summary>
    ''' Recomputes only the 부가세 cell, treating its entered value as a per-unit amount or a rate
    ''' depending on Gubun2.
    ''' </summary>
    Sub F부가세재계산(Optional a As Boolean = True)
        If en("8pOAumtjfrxFx6") Then Exit Sub

        Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
        Dim irmGB As Integer = fpS.Cells(L1(r), f.pos("fobIG", True, True)).Value
        Dim Gubun2 As Integer = fpS.Cells(L1(r), f.pos("fobIY", True, True)).Value
        Dim qty As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("수량", True, True)).Text, True)
        Dim vat As Decimal = drVAL(fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text, True)

        ' Gubun2 values 7, 8, 11 and 12 are allowed through even when irmGB is 0. Any other Gubun2
        ' value returns the user to editing the 부가세 cell.
        If irmGB = 0 And Not (Gubun2 = 7) And Not (Gubun2 = 8) And Not (Gubun2 = 11) And Not (Gubun2 = 12) Then
            fpS.SetActiveCell(L2(r), f2.pos("부가세", True, True))
            fp.EditMode = True
            Exit Sub
        End If

        ' Code 96 copies the formatted VAT into the 원부구분 cell and moves focus to ilJrX without any
        ' multiplication.
        If irmGB = 96 Then
            fpS.Cells(L2(r), f2.pos("원부구분", True, True)).Text = TRG(vat, config.xxPICVAT)
            fpS.SetActiveCell(L1(r), f.pos("ilJrX", True, True))
            fp.EditMode = True
            Exit Sub
        End If

        ' Gubun2 values not listed leave vat as read. Case 11 multiplies only nonzero values from
        ' -1 to 1, so qty 5 with 0.5 gives 2.5, while 3 is kept.
        Select Case Gubun2
            Case 11
                If vat = 0 Or
                    vat > 1 Or vat < -1 Then Exit Select
                vat = qty * vat
            Case 17, 18, 19, 26
                vat = qty * vat
            ' Only values from 0 up to but not including 1 are multiplied, so 0 stays 0. qty 3
            ' with 0.35 gives 1.05, which is then rounded, rounded up or truncated according to
            ' svGUMSOSU and svFBANOL.
            Case 1, 2, 3, 4, 7, 8, 13, 14, 16, 20, 21, 22, 23
                If vat >= 1 Or vat < 0 Then Exit Select
                If config.svGUMSOSU >= 1 Then
                    vat = ROUND(qty * vat, 2)
                ElseIf config.svFBANOL <= 1 Then
                    vat = ROUND(qty * vat, 0)
                ElseIf config.svFBANOL = 3 Then
                    vat = 소수올림(qty * vat)
                Else
                    vat = CDec(drINT(qty * vat))
                End If
        End Select
        fpS.Cells(L2(r), f2.pos("부가세", True, True)).Text = vat
        F행계산(r, True)
        If a = True Then F다음칸이동()
    End Sub
    ''' <summary>
    ''' Marks the active record with a fixed status text in fobIC. A zero fobId calls F다음줄이동(True,
    ''' False) instead. With b False the mark is written only after m변경됨 has been set.
    ''' </summary>
    Sub wqf(Optional a As Boolean = True, Optional b As Boolean = True)
        If en("8pOAumtjfrxFx2") Then Exit Sub

        Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
        If fpS.Cells(L1(r), f.pos("fobId", True, True)).Value = 0 Then
            F다음줄이동(True, False)
            Exit Sub
        End If
        If b Or m변경됨 Then
            m변경됨 = True
            fpS.Cells(L1(r), f.pos("fobIC", True, True)).Text = "IXWtxEdmtus"
            F행계산(r, True)
        End If
        If a = True Then F다음칸이동()
    End Sub
    ''' <summary>
    ''' Uses the same fobId check as wqf, but it always writes its own status text and sets m변경됨.
    ''' </summary>
    Sub wqg(Optional a As Boolean = True)
        If en("8pOAumtjfrxFx3") Then
            Dim r As Integer = F줄번호(fpS.ActiveRowIndex)
            If fpS.Cells(L1(r), f.pos("fobId", True, True)).Value = 0 Then
                F다음줄이동(True, False)
                Exit Sub
            End If
            m변경됨 = True
            fpS.Cells(L1(r), f.pos("fobIC", True, True)).Text = "9kCXXoU4Zmetud"
            F행계산(r, True)
            If a = True Then F다음칸이동()
        End If
    End Sub
    ''' <summary>
    ''' Exports the stored rows as two sheet rows per entry: row 2j comes from wmc(j) and row 2j+1
    ''' from wmd(j). Three entries therefore give six rows.
    ''' </summary>
    Private Sub ctm화일쓰기_Click(sender As Object, e As System.EventArgs) Handles ctm화일쓰기.Click
        If en("cuhFpzpqlxmafoakTxhddprmf") Then

            ' This local fp hides the form's field, so the screen's grid is untouched. fpS still
            ' refers to the form's sheet and supplies the column count.
            Dim fp As New FarPoint.Win.Spread.FpSpread
            Dim fpS2 As New FarPoint.Win.Spread.SheetView : fp.Sheets.Add(fpS2)
            ' All cells are text cells, so the stored values are written out as strings.
            fpS2.DefaultStyle.CellType = util_Farpoint.TxtCell

            Dim sD As New System.Windows.Forms.SaveFileDialog
            sD.FileName = "거래처정리"
            sD.Filter = "Farpoint스프레드시트(*.sxml)|*.sxml"
            ' Any exception from the dialog, filling or saving is shown as a message box and the
            ' method ends.
            Try
                If sD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    If sD.FileName.Trim() <> "" Then
                        fpS2.RowCount = wmc.Count * 2
                        fpS2.ColumnCount = fpS.ColumnCount
                        For j = 0 To wmc.Count - 1
                            For k = 0 To fpS.ColumnCount - 1
                                fpS2.Cells(j * 2, k).Text = wmc(j)(k)
                                fpS2.Cells(j * 2 + 1, k).Text = wmd(j)(k)
                            Next
                        Next
                        ' The whole new spread, with its single sheet, is written as XML to the
                        ' chosen path.
                        FarPoint.Win.Spread.Model.SpreadSerializer.SaveXml(fp, sD.FileName, True)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
