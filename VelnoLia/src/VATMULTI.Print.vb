Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class VATMULTI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Running remaining supply amount and VAT that F미발행분처리 consumes. Each call subtracts the
    ''' amounts written to the current row and leaves the rest for a newly inserted row.
    ''' </summary>
    Dim d총금액 As Decimal
    Dim d총부가세 As Decimal
    Dim sx기준일 As String
    ''' <summary>
    ''' When True and d총부가세 has reached zero, F미발행분처리 treats the remaining total as VAT-inclusive
    ''' and splits it into supply and VAT.
    ''' </summary>
    Dim bx총액나누기 As Boolean
    ''' <summary>
    ''' Reset to False on every print or issue click, and set True only when the user agrees to
    ''' include the lines outside the specific partner.
    ''' </summary>
    Dim bx특정거래처 As Boolean
    Dim kd As fp유틸

    ''' <summary>
    ''' Puts pSUMEX and pSUMVAT on row nRow and moves whatever is left of d총금액 and d총부가세 onto a new
    ''' row inserted right after it. nRow is ByRef, so the caller continues from the added row.
    ''' Nothing happens when the amounts already equal the remaining totals or are both zero.
    ''' </summary>
    Public Sub F미발행분처리(ByRef nRow As Integer, ByVal pSUMEX As Decimal, ByVal pSUMVAT As Decimal)
        If pSUMEX <> d총금액 Or pSUMVAT <> d총부가세 Then
            If pSUMEX <> 0 Or pSUMVAT <> 0 Then
                Dim nCase As Integer

                With FpS
                    nCase = nRow
                    .Cells(nCase, kd.pos("공급가액")).Text = TRG(pSUMEX, xxPICGUM)
                    .Cells(nCase, kd.pos("세액")).Text = TRG(pSUMVAT, xxPICGUM)
                    .Cells(nCase, kd.pos("공급대가")).Text = TRG(pSUMEX + pSUMVAT, xxPICGUM)

                    ' Inserts between rows when a row follows nRow, otherwise grows the sheet by
                    ' one, so the new row lands directly after nRow either way.
                    If .RowCount - 1 >= nRow + 1 Then
                        .AddRows(nRow + 1, 1)
                    Else
                        .RowCount += 1
                    End If

                    nRow += 1

                    ' Subtracts before building the new row, so the totals now hold only the
                    ' leftover.
                    d총금액 -= pSUMEX
                    d총부가세 -= pSUMVAT

                    Dim d공급가액, d부가세, d합 As Decimal
                    ' A leftover with no VAT is taken as a VAT-inclusive sum. For example, 11005 /
                    ' 1.1 = 10004.54, which Int truncates to a supply of 10004, and VAT takes the
                    ' remaining 1001.
                    If ck총액나누기.Checked = False AndAlso bx총액나누기 = True AndAlso d총부가세 = 0 Then
                        d공급가액 = Int(d총금액 / 1.1)
                        d부가세 = d총금액 - d공급가액
                    Else
                        d공급가액 = d총금액
                        d부가세 = d총부가세
                    End If

                    d총금액 = d공급가액
                    d총부가세 = d부가세

                    ' With the box checked the split rounds instead, then moves one won from VAT
                    ' to supply when VAT exceeds a tenth of supply. For example, 11010 / 1.1
                    ' rounds to 10009 with VAT 1001; Int(1000.9) = 1000 < 1001, so it becomes
                    ' 10010 and 1000.
                    If ck총액나누기.Checked AndAlso bx총액나누기 = True AndAlso d총부가세 = 0 Then
                        d합 = d총금액 + d총부가세
                        d공급가액 = ROUND(d합 / 1.1, 0)
                        d부가세 = d합 - d공급가액
                        If Int(d공급가액 / 10) < d부가세 Then
                            d공급가액 += 1
                            d부가세 -= 1
                        End If
                        d총금액 = d공급가액
                        d총부가세 = d부가세
                    End If

                    ' A leftover whose supply plus VAT is below zero marks the row 음수전표, and zero
                    ' or above marks it 추가전표; both are shown in red.
                    If d총금액 + d총부가세 < 0 Then
                        .Cells(nRow, kd.pos("전표번호")).Text = "음수전표"
                    Else
                        .Cells(nRow, kd.pos("전표번호")).Text = "추가전표"
                    End If

                    .Cells(nRow, kd.pos("전표번호")).ForeColor = Color.Red

                    ' The added row copies the partner, business number, employee, approval,
                    ' dates, receipt/payment and description of the row above, so it groups and
                    ' prints with it.
                    .Cells(nRow, kd.pos("거래처코드")).Text = .Cells(nRow - 1, kd.pos("거래처코드")).Text
                    .Cells(nRow, kd.pos("거래처명")).Text = .Cells(nRow - 1, kd.pos("거래처명")).Text
                    .Cells(nRow, kd.pos("사업번호")).Text = .Cells(nRow - 1, kd.pos("사업번호")).Text
                    .Cells(nRow, kd.pos("관리코드")).Text = .Cells(nRow - 1, kd.pos("관리코드")).Text
                    .Cells(nRow, kd.pos("사원코드")).Text = .Cells(nRow - 1, kd.pos("사원코드")).Text
                    .Cells(nRow, kd.pos("사원명")).Text = .Cells(nRow - 1, kd.pos("사원명")).Text
                    .Cells(nRow, kd.pos("승인번호")).Text = .Cells(nRow - 1, kd.pos("승인번호")).Text
                    .Cells(nRow, kd.pos("출력일자")).Text = .Cells(nRow - 1, kd.pos("출력일자")).Text
                    .Cells(nRow, kd.pos("거래일자")).Value = .Cells(nRow - 1, kd.pos("거래일자")).Value
                    .Cells(nRow, kd.pos("수금번호")).Text = .Cells(nRow - 1, kd.pos("수금번호")).Text
                    .Cells(nRow, kd.pos("수금일자")).Text = .Cells(nRow - 1, kd.pos("수금일자")).Text
                    .Cells(nRow, kd.pos("지급번호")).Text = .Cells(nRow - 1, kd.pos("지급번호")).Text
                    .Cells(nRow, kd.pos("지급일자")).Text = .Cells(nRow - 1, kd.pos("지급일자")).Text
                    .Cells(nRow, kd.pos("적요")).Text = .Cells(nRow - 1, kd.pos("적요")).Text
                    .Cells(nRow, kd.pos("작성일")).Text = .Cells(nRow - 1, kd.pos("작성일")).Text

                    ' Only the amounts differ from the row above: the leftover supply, the VAT and
                    ' their sum.
                    .Cells(nRow, kd.pos("공급가액")).Text = TRG(d총금액, xxPICGUM)
                    .Cells(nRow, kd.pos("세액")).Text = TRG(d총부가세, xxPICGUM)
                    .Cells(nRow, kd.pos("공급대가")).Text = TRG(d총금액 + d총부가세, xxPICGUM)
                    .Cells(nRow, kd.pos("매출매입구분")).Text = .Cells(nRow - 1, kd.pos("매출매입구분")).Text
                    .Cells(nRow, kd.pos("품명")).Text = .Cells(nRow - 1, kd.pos("품명")).Text
                    .Cells(nRow, kd.pos("규격")).Text = .Cells(nRow - 1, kd.pos("규격")).Text
                    .Cells(nRow, kd.pos("수량")).Text = .Cells(nRow - 1, kd.pos("수량")).Text
                    .Cells(nRow, kd.pos("코드")).Text = .Cells(nRow - 1, kd.pos("코드")).Text

                    Dim nx외한줄 As Integer
                    ' Any VAT makes the added row 변경. With zero VAT it is 미발행 when the row above
                    ' has 매출매입구분 3 or the fifth filter option is selected, and 취소 otherwise.
                    If d총부가세 = 0 Then
                        nx외한줄 = .Cells(nRow - 1, kd.pos("매출매입구분")).Value
                        If nx외한줄 = 3 Or cb출력조건.SelectedIndex = 4 Then
                            .Cells(nRow, kd.pos("발행")).Text = "미발행"
                        Else
                            .Cells(nRow, kd.pos("발행")).Text = "취소"
                        End If
                    Else
                        .Cells(nRow, kd.pos("발행")).Text = "변경"
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the grouping key for row i, or an empty string when the filter chosen in cb출력조건
    ''' excludes the row. An included row whose key parts are all empty also yields an empty string.
    ''' </summary>
    Public Function F키(ByVal i As Integer) As String
        Dim 사업번호 As String
        Dim 사원코드 As String
        Dim 공급가액 As Decimal

        Dim 일자 As String
        Dim 부가세 As String
        Dim 외한줄 As Integer

        Dim 키 As String

        외한줄 = NullToNum(apjc(i)("매출매입구분"))
        공급가액 = apjc(i)("공급가액")

        ' The key base is 사업번호, 관리코드 or drSTR of 관리대장번호 with 7, depending on which radio button is
        ' checked.
        If rd사업번호.Checked Then
            사업번호 = NullToStr(apjc(i)("사업번호"))
        ElseIf rd관리코드.Checked Then
            사업번호 = NullToStr(apjc(i)("관리코드"))
        Else
            사업번호 = drSTR(apjc(i)("관리대장번호"), 7)
        End If
        부가세 = drSTR(apjc(i)("미수금번호"), 7)
        사원코드 = apjc(i)("사원코드")
        일자 = drSTR(apjc(i)("거래일자"), 5)
        키 = ""

        ' Filter options by position: 1 drops zero supply; 2 drops zero supply unless 매출매입구분 is 0;
        ' 3 keeps only 매출매입구분 1; 4 keeps only zero supply with 3; 5 keeps zero supply with 3 or 0.
        ' With nothing selected no case matches, and every row passes.
        Select Case cb출력조건.SelectedIndex + 1
            Case 1
                If 공급가액 = 0 Then Return ""
            Case 2
                If 공급가액 = 0 And 외한줄 <> 0 Then Return ""
            Case 3
                If 외한줄 <> 1 Then Return ""
            Case 4
                If Not (공급가액 = 0 And 외한줄 = 3) Then Return ""
            Case 5
                If Not (공급가액 = 0 And 외한줄 = 3) And Not (공급가액 = 0 And 외한줄 = 0) Then Return ""
        End Select

        키 = 사업번호

        ' With 품목별합산처리 checked the key is the base alone, so rows merge per base value. Otherwise
        ' 사원별집계 appends 부가세 (taken from 미수금번호), 일별 appends 사원코드, and 전표번호별 appends 사원코드 and 일자.
        If ck품목별합산처리.Checked = False Then
            If ck사원별집계.Checked Then
                키 += 부가세
            End If
            If rd일별.Checked Then
                키 += 사원코드
            ElseIf rd전표번호별.Checked Then
                키 = 키 + 사원코드 + 일자
            End If
        End If
        Return 키
    End Function

    ''' <summary>
    ''' Checks that a printer exists, then counts the selected rows. It stops at the first selected
    ''' row whose 전표번호 is 취소 and reports its 1-based row number.
    ''' </summary>
    Private Sub bt인쇄_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt인쇄.Click
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then
            MsgBox("현재 컴퓨타에는 프린타가 설치되어 있지않습니다. ", MsgBoxStyle.Critical, "주의") : Exit Sub
        End If

        Dim ok = True
        Dim Ncheck As Integer

        For i As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(i, kd.pos("선택")).Value = True Then
                If FpS.Cells(i, kd.pos("전표번호")).Text = "취소" Then
                    MsgBox("선택한 행은 취소분입니다. ", MsgBoxStyle.Critical, "주의 - 행 " & (i + 1))
                    Exit Sub
                End If
                Ncheck += 1
            End If
        Next i

        ' Cleared before asking, so a previous answer never carries over.
        bx특정거래처 = False
        If Ncheck = 0 Then
            SIGN("찍을 자료가 없습니다.", 2, , True, False, True)
        Else
            ' AndAlso keeps the prompt from appearing unless the checkbox is set and 일별 or 전표번호별
            ' is chosen.
            If ck특정거래처.Checked = True AndAlso (rd일별.Checked Or rd전표번호별.Checked) AndAlso MsgBox("특정 거래처 외 한줄은 소급분입니다. 이것도 찍겠읍니까 ? ", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.Yes Then
                bx특정거래처 = True
            End If

            If MsgBox(Ncheck & "건의 자료를 찍겠읍니까 ?", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.No Then Exit Sub
        End If

        ' Printing passes False as the first argument, while the electronic button passes True.
        F출력처리(False, False)
    End Sub

    ''' <summary>
    ''' Issues electronic invoices. It requires the server check to pass, rejects selected 취소 rows,
    ''' and refuses 전표번호별 grouping unless 특정거래처 or 외한줄발행 is checked. It can also look up each
    ''' partner's business status before calling F출력처리.
    ''' </summary>
    Private Sub bt전자계산서_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt전자계산서.Click
        If config전자계산서_서버정상() = False Then
            Exit Sub
        End If

        Dim sx작성일 As String
        Dim ok = True
        Dim bx옵션 As Boolean
        Dim Ncheck As Integer

        For i As Integer = 0 To FpS.RowCount - 1
            If FpS.Cells(i, kd.pos("선택")).Value = True Then
                If FpS.Cells(i, kd.pos("전표번호")).Text = "취소" Then
                    MsgBox("선택한 행은 취소분입니다. ", MsgBoxStyle.Critical, "주의 - 행 " & (i + 1))
                    Exit Sub
                End If
            End If
        Next i

        If rd전표번호별.Checked = True AndAlso ck특정거래처.Checked = False AndAlso ck외한줄발행.Checked = False Then
            MsgBox("소급분은 발행할 수 없습니다", MsgBoxStyle.Information, "발행불가")
            Exit Sub
        End If

        ' The issue date comes from dt발행일 when 작성일지정 is checked, otherwise from sx기준일 via YEAR4.
        If ck작성일지정.Checked = True Then
            sx작성일 = DTOC4(dt발행일.Value, False)
        Else
            sx작성일 = YEAR4(sx기준일)
        End If

        Dim fx전자 As frmSIGN = Nothing
        Dim x사업자등록번호 As String = ""
        ' A setting of 0 turns on both the progress popup and the per-partner status lookup. The
        ' setting is read again in the loop and before closing, so the popup is shown, updated and
        ' closed under the same condition.
        If CFG숫자("SID112", "전자계산서발행시팝업사용", "") = 0 Then
            fx전자 = SIGN("전자계산서 발행 중입니다", 2, False, True, False, True)
            Application.DoEvents()
        End If

        For i As Integer = 0 To FpS.RowCount - 1
            ' Selection is read from column 0 here.
            If FpS.Cells(i, 0).Value = True Then
                Dim xx거래처번호 As String = FpS.Cells(i, kd.pos("거래처코드")).Text
                If CFG숫자("SID112", "전자계산서발행시팝업사용", "") = 0 Then
                    fx전자.Text = xx거래처번호
                    Application.DoEvents()

                    휴폐업사업자번호조회(xx거래처번호, x사업자등록번호, False)

                    ' A non-empty result that does not start with 휴/폐: asks for confirmation, with
                    ' the partner code as the title. Anything but Yes closes the popup and aborts
                    ' the whole run before F출력처리 is reached.
                    If x사업자등록번호 <> "" AndAlso drLEFT(x사업자등록번호, 5) <> "휴/폐:" Then
                        If MsgBox(x사업자등록번호 & "인데 정말진행하실껀가요?", MsgBoxStyle.YesNo, xx거래처번호) <> MsgBoxResult.Yes Then
                            fx전자.Close()
                            Exit Sub
                        End If
                    End If
                End If

                ' Counts every selected row, whether or not the lookup ran.
                Ncheck += 1
            End If
        Next
        If CFG숫자("SID112", "전자계산서발행시팝업사용", "") = 0 Then
            fx전자.Close()
        End If

        ' Asks the same out-of-partner question as printing, but there is no overall count
        ' confirmation here.
        bx특정거래처 = False
        If Ncheck = 0 Then
            SIGN("찍을 자료가 없습니다.", 2, , True, False, True)
        Else
            If ck특정거래처.Checked = True AndAlso (rd일별.Checked Or rd전표번호별.Checked) AndAlso MsgBox("특정 거래처 외 한줄은 소급분입니다. 이것도 찍겠읍니까 ? ", MsgBoxStyle.YesNo, "확인") = MsgBoxResult.Yes Then
                bx특정거래처 = True
            End If
        End If

        F출력처리(True, bx옵션)
    End Sub

End Class
