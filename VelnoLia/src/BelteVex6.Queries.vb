' The hidden-string runtime (stubs/HiddenStrings) for the query text this class builds from hidden strings.
Imports HiddenRuntime = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

Partial Public Class BelteVex6

    ''' <summary>
    ''' The query of the 영업+생산 basis of 생산계획. Like the other queries of 생산계획 it is hidden
    ''' text, so it comes from the hidden-string runtime.
    ''' </summary>
    Private Function anib() As String
        Return HiddenRuntime.eaFkVdCf4("BelteVex6.anib")
    End Function

    ''' <summary>
    ''' The customer-wise sheet of 집계중 (rd거래처): one row per customer of datas1 (code, name), one
    ''' column per period of arrDATE and a 합계 column. Every dataSW1 line of a product in the chosen
    ''' range (datas2) adds its quantity (rd판매수량) or its amount with VAT to its customer's period
    ''' and total; customers with nothing stay out.
    ''' </summary>
    Private Sub SW1INSRT()
        Dim y, r, col, n기간 As Integer
        Dim row As DataRow
        Dim 값 As Decimal
        Dim 서식 As String = StrIF(rd판매수량.Checked, nSW16, xxPICGUM)
        Dim 품목() As Integer = New Integer() {}

        SWprint.spFIELD = New String(2 + arrDATE.Length, 2) {}
        SWprint.spFIELD(0, 0) = "거래처" : SWprint.spFIELD(0, 1) = "" : SWprint.spFIELD(0, 2) = ""
        SWprint.spFIELD(1, 0) = "거래처명" : SWprint.spFIELD(1, 1) = "" : SWprint.spFIELD(1, 2) = ""
        For y = 0 To arrDATE.Length - 1
            SWprint.spFIELD(y + 2, 0) = arrDATE(y)
            SWprint.spFIELD(y + 2, 1) = 서식
            SWprint.spFIELD(y + 2, 2) = "R"
        Next y
        SWprint.spFIELD(2 + arrDATE.Length, 0) = "합계"
        SWprint.spFIELD(2 + arrDATE.Length, 1) = 서식
        SWprint.spFIELD(2 + arrDATE.Length, 2) = "R"
        SWprint.spEXTEND = New String(-1, -1) {}
        SWprint.fp정의(True, True)

        For y = 0 To datas2.Rows.Count - 1
            nSW17 += 1
            AADD(품목, CInt(datas2.Rows(y).Item("SW03")))
        Next y

        SWprint.fpS.RowCount = datas1.Rows.Count
        For r = 0 To datas1.Rows.Count - 1
            nSW17 += 1
            SWprint.fpS.Cells(r, SWprint.pos("거래처", True)).Value = CInt(datas1.Rows(r).Item("SW02"))
            SWprint.fpS.Cells(r, SWprint.pos("거래처명", True)).Text = NullToStr(datas1.Rows(r).Item("거래처명"))
        Next r

        For y = 0 To dataSW1.Rows.Count - 1
            nSW17 += 1
            row = dataSW1.Rows(y)
            If ASCAN(품목, CInt(row.Item("SW03"))) < 0 Then Continue For
            r = FnumSCAN(SWprint.fp, CInt(row.Item("SW02")), SWprint.pos("거래처", True))
            n기간 = StrASCAN(arrDATE, drLEFT(CStr(row.Item("SW08")), nLdd))
            If r < 0 Or n기간 < 0 Then Continue For
            If rd판매수량.Checked Then
                값 = CDec(row.Item("SW20"))
            Else
                값 = PANVAT(CDec(row.Item("SW21")), CDec(row.Item("SW19")))
            End If
            col = SWprint.pos(arrDATE(n기간), True)
            SWprint.fpS.Cells(r, col).Value = CDec(drVAL(SWprint.fpS.Cells(r, col).Text, True)) + 값
            col = SWprint.pos("합계", True)
            SWprint.fpS.Cells(r, col).Value = CDec(drVAL(SWprint.fpS.Cells(r, col).Text, True)) + 값
        Next y

        ' Rows with no total are dropped by moving the others up.
        Dim 남은행 As Integer = -1
        For r = 0 To SWprint.fpS.RowCount - 1
            nSW17 += 1
            If CDec(drVAL(SWprint.fpS.Cells(r, SWprint.pos("합계", True)).Text, True)) <> 0 Then
                남은행 += 1
                If 남은행 <> r Then
                    For col = 0 To SWprint.fpS.ColumnCount - 1
                        SWprint.fpS.Cells(남은행, col).Value = SWprint.fpS.Cells(r, col).Value
                    Next col
                End If
            End If
        Next r
        SWprint.fpS.RowCount = 남은행 + 1

        If SWprint.fpS.RowCount = 0 Then
            Me.Cursor = Cursors.Arrow
            Call F화면(False)
            SIGN("합산된 자료가 없습니다", 2, "알림", True, False, True)
            Exit Sub
        End If

        SWprint.P합계표시(False, False, "합계", 0, False, 1, False)
        No_PRINT = True
    End Sub

End Class
