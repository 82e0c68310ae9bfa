Imports System.Data.OleDb

Partial Public Class JEGODAY
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

#End Region

    ''' <summary>
    ''' From here on, the Integer fields are used as print-sheet column numbers, and several of them
    ''' also serve as column indexes into the data row.
    ''' </summary>
    Private abop As Integer
    Private aboq As Integer
    Private abor As Integer
    Private abos As Integer
    Private abot As Integer
    Private abou As Integer
    Private abov As Integer
    Private abox As Integer
    Private aboy As Integer
    Private aboz As Integer
    Private abpa As Integer
    Private abpb As Integer
    Private abpc As Integer
    Private abpd As Integer
    Private abpg As Integer
    Private abph As Integer
    Private abpi As Integer
    Private abpj As Integer
    Private abpk As Integer
    Private abpl As Integer
    Private abpm As Integer
    Private abpn As Integer
    Private abpo As Integer
    Private abpp As Integer
    Private abpq As Integer
    Private abpr As Integer
    Private abps As Integer
    Private abpt As Integer
    Private abpu As Integer
    Private abpv As Integer
    Private abpw As Integer
    Private abpx As Integer
    Private abpy As Integer
    Private abpz As Integer
    Private abqa As Integer
    Private abqb As Integer
    Private abqc As Integer
    Private abqd As Integer

    ''' <summary>
    ''' Fills FRM.fpS with one row per item that passes the filters below, reading rows from dv품목
    ''' and using the option controls on this form; conn is not used here. The sheet's row count is
    ''' set to the source size first and cut to the number written at the end. The method has a
    ''' single return path, so it always returns True, and any exception from a cell or conversion
    ''' call reaches the caller.
    ''' </summary>
    Private Function JEGO_OUT_PRINT(ByVal conn As OleDbConnection, ByVal FRM As frmPRINT) As Boolean
        '재고출력
        Dim irow, intRowCountPrint As Integer
        Dim rowfound, 입고, 출고 As Boolean
        Dim intRemCode As Integer
        Dim stBASE As String

        Dim drv As DataRowView
        Dim tmpInt As Integer

        ' Matched rows can never outnumber source rows, so sizing the sheet to the full count
        ' first leaves room for every write.
        FRM.fpS.RowCount = dt품목.Rows.Count
        rowfound = True

        ' Example: "10" keeps the first text cell to the length Util.drLEFT gives for 10, while
        ' blank or "0" keeps the whole value.
        Dim I区턥 As Integer = CInt(Util.drVAL(tb소계유효길이.Text, True))
        ' Only when this config value is 0 is column abox filled from the row.
        Dim i가단사용 As Integer = CInt(Util.cfg숫자(config.svPartConfig, config.csJEGO_OUT_COMMA_POINT, ""))
        ' The sales unit price offsets below are taken relative to this index; if "출고" is absent,
        ' IndexOf gives -1 and the offsets become 11 to 24.
        Dim iii단가 As Integer = Array.IndexOf(config.a확장단가JW, "출고")
        Dim strOrigin1 As String

        ' Purchase price columns are written only if at least one of the seven purchase extension
        ' fields is found in FRM.spFIELD.
        If Util.HSCAN(FRM.spFIELD, config.sv매입확장1) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장2) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장3) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장4) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장5) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장6) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매입확장7) > -1 Then
            입고 = True
        End If
        ' Sales price columns likewise need at least one of the fourteen sales extension fields in
        ' FRM.spFIELD.
        If Util.HSCAN(FRM.spFIELD, config.sv매출확장1) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장2) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장3) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장4) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장5) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장6) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장7) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장8) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장9) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장10) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장11) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장12) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장13) > -1 Or Util.HSCAN(FRM.spFIELD, config.sv매출확장14) > -1 Then
            출고 = True
        End If

        ' Starts at -1 so the first match lands on sheet row 0; it then always holds the index of
        ' the last row written.
        intRowCountPrint = -1
        For irow = 0 To dt품목.Rows.Count - 1
            n진행바 = n진행바 + 1
            drv = dv품목(irow)
            tmpInt = CInt(drv.Item(Me.aboz))
            intRemCode = CInt(drv.Item(Me.abpi))
            ' Gives the starting verdict; tmpInt is also passed to BASE_PRINT_NORMAL for rows that
            ' print.
            rowfound = MainUt.PART_FOUND(tmpInt, drv.Item(Me.abpc))

            If rowfound Then
                If ck자유품목제외.Checked Then
                    ' With the option on, a row whose abph value is 99 is dropped.
                    If drv.Item(Me.abph) <> 99 Then rowfound = True Else rowfound = False
                End If
            End If
            If rowfound Then
                If Not ck이름없는.Checked Then
                    ' Unless unnamed items are allowed, a row whose abns value is empty is
                    ' dropped.
                    If drv.Item(Me.abns열) <> "" Then rowfound = True Else rowfound = False
                End If
            End If
            If rowfound Then
                If Not ck제외.Checked Then
                    ' Unless excluded items are allowed, a row flagged "Y" is dropped.
                    If Util.NullToStr(drv.Item(Me.abpj)) = "Y" Then rowfound = False Else rowfound = True
                End If
            End If

            ' An unchecked 전체출력 keeps the verdict as it is, while a checked one makes every row
            ' pass up to this point.
            If Not rowfound And Not ck전체출력.Checked Then rowfound = False Else rowfound = True
            If rowfound Then
                ' Empty branches mean keep. Example: code 2 with 원재료 checked passes, while with it
                ' unchecked it falls to Else and is dropped.
                If ck상품.Checked AndAlso drv.Item(Me.abpm) = 0 Then
                ElseIf ck제품.Checked AndAlso drv.Item(Me.abpm) = 1 Then
                ElseIf ck원재료.Checked AndAlso drv.Item(Me.abpm) = 2 Then
                ElseIf ck부재료.Checked AndAlso drv.Item(Me.abpm) = 3 Then
                ElseIf ck재공품.Checked AndAlso drv.Item(Me.abpm) = 4 Then
                ElseIf ck반제품.Checked AndAlso drv.Item(Me.abpm) = 5 Then
                Else
                    rowfound = False
                End If
            End If

            If rowfound Then
                ' Same pattern for tax type: code 1 survives only if 면세 is checked.
                If ck과세.Checked AndAlso drv.Item(Me.abpd) = 0 Then
                ElseIf ck면세.Checked AndAlso drv.Item(Me.abpd) = 1 Then
                ElseIf ck예비.Checked AndAlso drv.Item(Me.abpd) = 2 Then
                ElseIf ck영세.Checked AndAlso drv.Item(Me.abpd) = 3 Then
                Else
                    rowfound = False
                End If
            End If

            If rowfound Then
                intRowCountPrint = intRowCountPrint + 1

                strOrigin1 = Util.NullToStr(drv.Item(Me.c정렬필드))
                ' The row's c정렬필드 text goes into column abop, shortened by the length taken from
                ' tb소계유효길이.
                FRM.fpS.Cells(intRowCountPrint, Me.abop).Value = Util.StrIF(I区턥 <= 0, strOrigin1, Util.drLEFT(strOrigin1, I区턥))

                FRM.fpS.Cells(intRowCountPrint, Me.aboq).Text = drv.Item(Me.aejg)

                FRM.fpS.Cells(intRowCountPrint, Me.abor).Text = drv.Item(Me.abpa)
                FRM.fpS.Cells(intRowCountPrint, Me.abos).Text = drv.Item(Me.abpb)
                FRM.fpS.Cells(intRowCountPrint, Me.abot).Value = drv.Item(Me.abio)
                FRM.fpS.Cells(intRowCountPrint, Me.abou).Value = drv.Item(Me.abpf)
                FRM.fpS.Cells(intRowCountPrint, Me.abov).Text = Util.NullToStr(drv.Item(Me.ascc))
                FRM.fpS.Cells(intRowCountPrint, Me.abow).Value = drv.Item(Me.abix)

                If i가단사용 = 0 Then
                    FRM.fpS.Cells(intRowCountPrint, Me.abox).Value = drv.Item(Me.abju)
                End If
                FRM.fpS.Cells(intRowCountPrint, Me.aboy).Value = drv.Item(Me.abpp)
                FRM.fpS.Cells(intRowCountPrint, Me.aboz).Value = drv.Item(Me.abpq)
                FRM.fpS.Cells(intRowCountPrint, Me.abpa).Value = drv.Item(Me.abqk)
                FRM.fpS.Cells(intRowCountPrint, Me.abpb).Value = Util.NullToStr(drv.Item(Me.abpr))
                FRM.fpS.Cells(intRowCountPrint, Me.abpc).Value = Util.NullToStr(drv.Item(Me.abps))
                FRM.fpS.Cells(intRowCountPrint, Me.abpd).Value = Util.NullToStr(drv.Item(Me.abpu))
                FRM.fpS.Cells(intRowCountPrint, Me.abpe).Text = drv.Item(Me.abqj)
                FRM.fpS.Cells(intRowCountPrint, Me.abpf).Value = drv.Item(Me.abpw)
                FRM.fpS.Cells(intRowCountPrint, Me.abpg).Value = drv.Item(Me.abpx)
                FRM.fpS.Cells(intRowCountPrint, Me.abph).Text = Util.NullToStr(drv.Item(Me.abpt))

                ' Read by column name; a value above zero is appended in parentheses, so 5 with
                ' text "A" gives "A (5)".
                Dim lng안전 As Integer = CInt(Util.NullToNum(drv.Item("자리비움")))
                FRM.fpS.Cells(intRowCountPrint, Me.abpi).Value = Util.NullToStr(drv.Item(Me.abqe)) + Util.StrIF(lng안전 > 0, " (" & CStr(lng안전) & ")", "")

                ' Only the first form layout carries unit prices, and within it the purchase and
                ' sales groups depend on the flags set before the loop.
                If cb양식.SelectedIndex + 1 = 1 Then
                    If 입고 Then
                        ' Each of the seven purchase price fields is formatted through Util.TRA
                        ' with config.xxPICPR.
                        FRM.fpS.Cells(intRowCountPrint, Me.abpj).Text = Util.TRA(drv.Item(Me.abri), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpk).Text = Util.TRA(drv.Item(Me.aree), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpl).Text = Util.TRA(drv.Item(Me.abqq), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpm).Text = Util.TRA(drv.Item(Me.amaq), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpn).Text = Util.TRA(drv.Item(Me.amvi), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpo).Text = Util.TRA(drv.Item(Me.ath), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpp).Text = Util.TRA(drv.Item(Me.ahbg), config.xxPICPR, "N", -1, -1)
                    End If
                    If 출고 = True Then
                        ' The sales prices come from one packed string in column istNON_AMTCol,
                        ' and each cell extracts a position from it.
                        stBASE = Util.NullToStr(drv.Item(istNON_AMTCol))
                        ' Positions run from iii단가 + 12 to iii단가 + 25, one per column from abpq to
                        ' abqd, so index 0 reads positions 12 to 25.
                        FRM.fpS.Cells(intRowCountPrint, Me.abpq).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 12), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpr).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 13), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abps).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 14), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpt).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 15), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpu).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 16), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpv).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 17), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpw).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 18), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpx).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 19), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpy).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 20), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abpz).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 21), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abqa).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 22), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abqb).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 23), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abqc).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 24), config.xxPICPR, "N", -1, -1)
                        FRM.fpS.Cells(intRowCountPrint, Me.abqd).Text = Util.TRA(MainUt.F출고JS변환값(stBASE, iii단가 + 25), config.xxPICPR, "N", -1, -1)
                    End If
                End If

                ' Column abqe is filled only when n본지점구분 is 1 or 3.
                If n본지점구분 = 1 Or n본지점구분 = 3 Then FRM.fpS.Cells(intRowCountPrint, Me.abqe).Value = drv.Item(Me.abpo)
                ' With config.svFJEGO equal to 2, abpk is copied directly; any other setting hands
                ' the sheet row and part value to BASE_PRINT_NORMAL.
                If config.svFJEGO = 2 Then FRM.fpS.Cells(intRowCountPrint, Me.abqf).Value = drv.Item(Me.abpk) Else BASE_PRINT_NORMAL(intRowCountPrint, tmpInt)

            End If
            drv = Nothing
        Next

        ' Set only after every row has been processed, so the label changes only when the loop
        ' finishes.
        lb안내.Text = "인쇄준비완료"

        ' Cuts off the unused rows reserved earlier; with no matches the sheet ends with 0 rows.
        FRM.fpS.RowCount = intRowCountPrint + 1
        ' Clears the shared error location string once printing has been prepared.
        config.x에러위치 = ""

        Return True

    End Function

End Class
