Partial Public Class ILEST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used directly in F미니프린터_인쇄 without being created there, so it must already refer to a form
    ''' before the slip path runs.
    ''' </summary>
    Dim frm인쇄 As frmPRINT


    ''' <summary>
    ''' Builds either a card-receipt reprint or a slip sheet in frm인쇄. For the slip it fills the
    ''' header, adds two rows per voucher line, then totals, payment, bank and footer rows, and
    ''' finally prints directly or shows the dialog depending on cfgFORMDIRECT.
    ''' </summary>
    Private Sub F미니프린터_인쇄()
        '[납품서및 기타 구입비..]
        Dim i As Integer
        Dim j As Integer
        Dim 수량 As Decimal
        Dim 단가 As Decimal
        Dim 품료합 As Decimal
        Dim 도급합 As Decimal
        Dim 임료합 As Decimal
        Dim FONT As System.Drawing.Font
        Dim cb할부개월수 As System.Windows.Forms.ComboBox
        Dim is현금영수증 As Boolean
        Dim 카드단말기 As C카드단말기
        Dim CardInfo As sCardInfo
        Dim CardResult As sCardResult
        Dim kicc As Kicc2015


        ' Any configured value of 1 or more takes the card-terminal reprint path, and the slip
        ' below is never built.
        If cfg숫자("", "", "") >= 1 Then
            cb할부개월수 = New ComboBox()
            카드단말기 = New C카드단말기()
            카드단말기.mDate = Me.mDate
            카드단말기.mJunNo = Me.mJunNo
            ' The same branch-versus-customer rule used for the buyer row at row 8 picks who is
            ' reported as the seller.
            If (Me.InWorkKind = 19 Or Me.InWorkKind = 22) AndAlso Me.mJiName.Trim <> "" Then
                카드단말기.p판매처 = Me.mJi
                카드단말기.p판매처Name = Me.mJiName
            Else
                카드단말기.p판매처 = Me.mCust
                카드단말기.p판매처Name = Me.mCustName
            End If
            카드단말기.InWorkKind = Me.InWorkKind
            카드단말기.f전표 = Me.f전표
            카드단말기.Fps가상전표 = Me.Fps전표
            카드단말기.al미니프린터_인쇄정보 = Me.al미니프린터_인쇄정보
            카드단말기.is카드영수증_계정인쇄 = Me.is카드영수증_계정인쇄
            카드단말기.is현금영수증 = is현금영수증
            카드단말기.is카드영수증재발행 = True
            카드단말기.is이중빼기방지 = False
            ' Maps the setting to p공급자용인쇄: with value 1, a blank cfgRead result gives 2 and a
            ' non-blank one gives 1; any other value of 1 or more gives 0.
            If cfg숫자("", "", "") = 1 Then
                If cfgRead("", "", "") = "" Then
                    카드단말기.p공급자용인쇄 = 2
                Else
                    카드단말기.p공급자용인쇄 = 1
                End If
            Else
                카드단말기.p공급자용인쇄 = 0
            End If
            카드단말기.pCardInfo = CardInfo
            카드단말기.pCardResult = CardResult
            카드단말기.cb할부개월수 = cb할부개월수
            ' Only a setting of exactly 2 opens a Kicc2015 connection, and only when KiccDLL
            ' reports that it is not already connected.
            If cfg숫자("", "", "") = 2 AndAlso Not KiccDLL.is연결상태2015 Then
                kicc = New Kicc2015()
                kicc.Connect()
            End If

            ' The object is flagged as a reissue above, so this call reprints an existing card
            ' receipt.
            Call 카드단말기.CARD영수증인쇄(True, True)

            ' Leaves before cfgFPJAN and cfgDANGA_PR are touched, so those globals need no
            ' restoring on this path.
            Return

        End If


        ' The two globals may be overwritten by the prompts below. Both exit points after this,
        ' the too-short check and the method end, put these saved values back.
        Dim cfgFPJAN리턴 As Integer = cfgFPJAN
        Dim cfgDANGA_PR리턴 As Integer = cfgDANGA_PR
        ' A setting of 2 means ask each time: Yes gives 1 and No gives 0 for this print only.
        If cfgFPJAN = 2 Then
            If MsgBox("물량조사관리번호 없이 할것입니다.", MsgBoxStyle.YesNo, "안내") = MsgBoxResult.Yes Then
                cfgFPJAN = 1
            Else
                cfgFPJAN = 0
            End If
        End If

        ' Yes gives 0, which prints quantities, line amounts and the grand-total amount. No gives
        ' 1, which leaves those cells empty.
        If cfgDANGA_PR = 2 Then
            If MsgBox("품료에 대한 단가를 대입합니까?", MsgBoxStyle.YesNo, "안내") = MsgBoxResult.Yes Then
                cfgDANGA_PR = 0
            Else
                cfgDANGA_PR = 1
            End If
        End If

        ' Sets frm인쇄 up as a mini-printer, estimate-style form without outline, grid or supplier
        ' block.
        frm인쇄.Text = "[납품서및 기타 구입]"
        frm인쇄.Title = frm인쇄.Text
        frm인쇄.is견적서 = True
        frm인쇄.is외곽선 = False
        frm인쇄.is그리드 = False
        frm인쇄.is공급자인쇄 = False
        frm인쇄.is미니프린터 = True


        FONT = New Font("HY궁서M", 18, FontStyle.Bold)
        With Me.myMINIs
            .DefaultStyle.CellType = util_Farpoint.TxtCell
            .Cells(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            .Cells(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            .Cells(0, 0).Font = FONT
            .Cells(0, 0).Text = cfgRead("CP업체명", "", "")

            .Cells(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            ' Date line: YEAR4 of the date, the YOIL weekday of CTOD(mDate), the voucher number
            ' through STRZERO with width 4, and TIME(False, True).
            .Cells(1, 0).Text = YEAR4(Me.mDate) & "년 " & _
                                  (YOIL(CTOD(Me.mDate), False)) & "요일 " & _
                                  STRZERO(Me.mJunNo, 4) & "번 " & _
                                  TIME(False, True)
            .Cells(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Cells(1, 4).Text = SUBS(KSTRfull(Me.InWorkKind, 0), 4, 10000000).Trim
            ' Item 0 spans columns 0 to 2, and item 1 sits in column 3 beside it.
            .Cells(2, 0).Text = CType(Me.al미니프린터_인쇄정보(0), String)

            .Cells(2, 0).ColumnSpan = 3
            .Cells(2, 3).Text = CType(Me.al미니프린터_인쇄정보(1), String)

            ' Rows 3 to 7 take their texts from sv공급자대체 under fixed keys.
            .Cells(3, 1).Text = sv공급자대체("공급받는자", "", "", False, 0) '빈문자열넘어오면..
            .Cells(4, 1).Text = sv공급자대체("사업자번호", "", "", False, 0) '빈문자열넘어오면..
            .Cells(5, 1).CellType = util_Farpoint.TxtCellWordwrap
            .Cells(5, 1).Text = sv공급자대체("상호", "", "", False, 0) '빈문자열넘어오면..
            .Cells(6, 1).Text = sv공급자대체("성명", "", "", False, 0) '빈문자열넘어오면..
            .Cells(7, 1).Text = sv공급자대체("업태", "", "", False, 0) '빈문자열넘어오면..
            ' For kinds 19 and 22 with a branch name, the buyer reads "customer(지) branch";
            ' otherwise it is the customer name alone.
            If (Me.InWorkKind = 19 Or Me.InWorkKind = 22) AndAlso Me.mJiName.Trim <> "" Then
                .Cells(8, 1).Text = Me.mCustName & "(지) " & Me.mJiName
            Else
                .Cells(8, 1).Text = Me.mCustName
            End If
            ' When drAT finds a positive match in the customer name, row 8 is blanked and hidden
            ' instead of removed, so later row numbers do not shift.
            If drAT("", Me.mCustName, False) > 0 Or drAT("", Me.mCustName, False) > 0 Then
                .Cells(8, 0, 8, .ColumnCount - 1).Text = ""
                .Rows(8).Visible = False
            End If


            .Columns(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            .Columns(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            .Columns(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            ' This runs after the column-wide alignment above, so it overrides column 1 to
            ' centered for rows 1 to 8 only.
            .Cells(1, 1, 8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center ' 14.11.11

            ' Swaps frm인쇄's sheet for the fpClone of the filled template; the With below then writes
            ' into frm인쇄.fp.Sheets(0).
            frm인쇄.fp.Sheets.Remove(frm인쇄.fpS)

            frm인쇄.fp.Sheets.Add(fpClone(Me.myMINIs))

        End With ' myMINIs 2014.10.30

        ' Clears frm인쇄's width, line and font defaults and the skin before rows are added.
        frm인쇄.c환경폭디폴트 = ""
        frm인쇄.c환경줄디폴트 = ""
        frm인쇄.c환경폰트디폴트 = ""
        frm인쇄.is스킨 = False
        With frm인쇄.fp.Sheets(0)

            ' Only voucher rows whose 부가세만 value is above zero print. Each one adds two slip rows,
            ' a name line and a detail line, and rows at zero or below are left out of the sums as
            ' well.
            For j = 0 To Me.Fps전표.RowCount - 1
                Dim 퇴 As Integer = CType(Fps전표.Cells(j, f전표.pos("부가세만", True, True)).Value, Integer)
                수량 = CType(Fps전표.Cells(j, f전표.pos("금액만", True, True)).Value, Decimal)
                단가 = CType(Fps전표.Cells(j, f전표.pos("단가", True, True)).Value, Decimal)
                Dim 품료구분 As Integer = CType(Fps전표.Cells(j, f전표.pos("품료금구분", True, True)).Value, Integer)
                If 퇴 > 0 Then

                    .RowCount += 1 : i = .RowCount - 1
                    ' Sums 금액만 by 품료금구분: 0 goes to 품료합, 1 to 도급합 and 3 to 임료합, and any other value
                    ' prints but is not summed. For example, 10000 under 0 and 5000 under 1 give
                    ' 품료합 10000 and 도급합 5000.
                    If 품료구분 = 0 Then
                        품료합 += 수량
                    ElseIf 품료구분 = 1 Then
                        도급합 += 수량
                    ElseIf 품료구분 = 3 Then
                        임료합 += 수량
                    End If

                    .Cells(i, 0).ColumnSpan = .ColumnCount

                    Dim s As String
                    ' 지번 is appended only when this setting is 0. With an empty s, ("   " &
                    ' s).TrimEnd adds nothing; otherwise s follows three spaces.
                    If cfg숫자("미니프린터출력양식", "지번", "") = 0 Then
                        s = Fps전표.Cells(j, f전표.pos("지번", True, True)).Text
                    Else
                        s = ""
                    End If



                    ' A blank 품명 prints 적요 alone; otherwise the line is 품명|적요.
                    If Fps전표.Cells(j, f전표.pos("품명", True, True)).Text.Trim = "" Then
                        .Cells(i, 0).Text = Fps전표.Cells(j, f전표.pos("적요", True, True)).Text & ("   " & s).TrimEnd
                    Else
                        .Cells(i, 0).Text = Fps전표.Cells(j, f전표.pos("품명", True, True)).Text & "|" & Fps전표.Cells(j, f전표.pos("적요", True, True)).Text & ("   " & s).TrimEnd
                    End If

                    .RowCount += 1 : i = .RowCount - 1

                    .Cells(i, 1).Text = Fps전표.Cells(j, f전표.pos("규격", True, True)).Text
                    .Cells(i, 2).ColumnSpan = 2
                    ' The quantity in columns 2 to 3 and the amount in column 4 print only in mode
                    ' 0, while 규격 always prints.
                    If cfgDANGA_PR = 0 Then
                        .Cells(i, 2).Text = Fps전표.Cells(j, f전표.pos("x수량", True, True)).Text
                        ' Setting 0 formats the row's 단가 with TRG; any other value copies the
                        ' 금액만 cell text as shown on the voucher.
                        If cfg숫자("미니프린터출력양식", "품목의단가", "") = 0 Then
                            .Cells(i, 4).Text = TRG(단가, xxPICGUM, "")
                        Else
                            .Cells(i, 4).Text = Fps전표.Cells(j, f전표.pos("금액만", True, True)).Text
                        End If
                    End If
                End If
            Next


            ' A sheet of 10 rows or fewer after the item loop is refused: the globals are restored
            ' and nothing is printed.
            If .RowCount <= 10 Then
                cfgFPJAN = cfgFPJAN리턴
                cfgDANGA_PR = cfgDANGA_PR리턴

                Dim 안내 As String = "환경설정에 맞지 않는 자료는 인쇄가 불가능합니다."
                MsgBox(안내)
                Exit Sub ' 14.11.11
            End If

            Dim RSUMVAT2 As Decimal = Me.RSUMVAT
            ' Mode 1 treats 품료합 as VAT-inclusive and splits it. For example, 11000 gives temp =
            ' ROUND(11000 / 1.1, 0) = 10000, so VAT is 1000 and 품료합 becomes 10000; 10000 gives
            ' 9091 and 909.
            If cfgPOSVAT = 1 Then
                Dim temp As Decimal
                temp = util.ROUND(품료합 / 1.1, 0)
                RSUMVAT2 = 품료합 - temp
                품료합 = temp
                '계산서면 부가세..포함이면..
                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           부가가치세포함금액"
                .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                .Cells(i, 4).Text = TRA(품료합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           품료합계금액"
                .Cells(i, 4).Text = TRA(도급합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           임료합계금액"
                .Cells(i, 4).Text = TRA(임료합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           부가세액"
                .Cells(i, 4).Text = TRA(RSUMVAT2, xxPICGUM, "", -1, -1)

            ElseIf cfgPOSVAT = 2 Or (cfgPOSVAT = 3 And Me.RSUMVAT <> 0) Then

                ' Mode 2, or mode 3 with a non-zero RSUMVAT, prints the sums as they are with the
                ' given VAT.
                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           부가가치세포함금액"
                .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, True, False, False)
                .Cells(i, 4).Text = TRA(품료합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           품료합계금액"
                .Cells(i, 4).Text = TRA(도급합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           임료합계금액"
                .Cells(i, 4).Text = TRA(임료합, xxPICGUM, "", -1, -1)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           부가세액"
                .Cells(i, 4).Text = TRA(Me.RSUMVAT, xxPICGUM, "", -1, -1)
            Else
                ' With no breakdown rows, only the last item row gets the separator line.
                .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)
            End If

            .RowCount = .RowCount + 1 : i = .RowCount - 1
            .Cells(i, 0).Text = "           합          계"
            .Cells(i, 1).Text = TRA(RSUMEXEA, xxPICEA, "", -1, -1) ' 2014.10.18
            If cfgDANGA_PR = 0 Then
                ' RSUMVAT2 is Me.RSUMVAT unless mode 1 recomputed it, so the total includes VAT
                ' even when no VAT row is printed. In the mode 1 example, 10000 + 0 + 0 + 1000
                ' gives 11000 again.
                .Cells(i, 4).Text = TRA(품료합 + 도급합 + 임료합 + RSUMVAT2, xxPICGUM, "", -1, -1)
            End If

            ' Paid and change rows appear only when there is change. The total row is underlined
            ' first so the separator sits above them.
            If n거스름돈 <> 0 Then
                .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)
                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           받은금액"
                .Cells(i, 0).ColumnSpan = 3
                .Cells(i, 4).Text = TRG(n받은금액, xxPICGUM, "")
                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Text = "           거스름돈"
                .Cells(i, 0).ColumnSpan = 3
                .Cells(i, 4).Text = TRG(n거스름돈, xxPICGUM, "")
            End If


            ' Underlines whichever row is last at this point: the total row or the change row.
            .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)


            ' Uses cfgFPJAN after the prompt, so answering Yes to the 물량조사관리번호 question turns
            ' these rows on for this print.
            If (InWorkKind = 3 Or InWorkKind = 22) AndAlso cfgFPJAN = 1 Then
                ' The bank-name row and the phone row depend on GuraeRead returning 0, while the
                ' account number and ID rows always print inside this block.
                If GuraeRead("계좌명", mCust, False, False) = 0 Then
                    .RowCount = .RowCount + 1 : i = .RowCount - 1
                    .Cells(i, 0).Font = New Font("바탕", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
                    .Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Cells(i, 0).Text = "입금은행명(예금주)"
                    .Cells(i, 0).ColumnSpan = 3
                    .Cells(i, 4).Text = al미니프린터_인쇄정보(2)
                End If
                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Font = New Font("바탕", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
                .Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                .Cells(i, 0).Text = "입금계좌번호"
                .Cells(i, 0).ColumnSpan = 3
                .Cells(i, 4).Text = al미니프린터_인쇄정보(3)

                .RowCount = .RowCount + 1 : i = .RowCount - 1
                .Cells(i, 0).Font = New Font("바탕", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
                .Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                .Cells(i, 0).Text = "인터넷뱅킹ID"
                .Cells(i, 0).ColumnSpan = 3
                .Cells(i, 4).Text = al미니프린터_인쇄정보(4)

                If GuraeRead("계좌명", mCust, False, False) = 0 Then
                    .RowCount = .RowCount + 1 : i = .RowCount - 1
                    .Cells(i, 0).Font = New Font("바탕", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(129, Byte))
                    .Cells(i, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Cells(i, 0).Text = "은행공동업무직통전화"
                    .Cells(i, 0).ColumnSpan = 3
                    .Cells(i, 4).Text = al미니프린터_인쇄정보(5)

                    .Cells(i, 0, i, .ColumnCount - 1).Border = New FarPoint.Win.LineBorder(System.Drawing.Color.Black, 1, False, False, False, True)
                End If
            End If


            ' Footer lines cfgFCOMPB1 to 3 appear only when cfgKSINIT is 1 or more. Each one is
            ' skipped when empty and spans every column.
            If cfgKSINIT >= 1 Then
                If cfgFCOMPB1 <> "" Then
                    .RowCount = .RowCount + 1 : i = .RowCount - 1
                    .Cells(i, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Cells(i, 0).ColumnSpan = .ColumnCount
                    .Cells(i, 0).Text = cfgFCOMPB1
                End If
                If cfgFCOMPB2 <> "" Then
                    .RowCount = .RowCount + 1 : i = .RowCount - 1
                    .Cells(i, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Cells(i, 0).ColumnSpan = .ColumnCount
                    .Cells(i, 0).Text = cfgFCOMPB2
                End If
                If cfgFCOMPB3 <> "" Then
                    .RowCount = .RowCount + 1 : i = .RowCount - 1
                    .Cells(i, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                    .Cells(i, 0).ColumnSpan = .ColumnCount
                    .Cells(i, 0).Text = cfgFCOMPB3
                End If
            End If

            ' Bottom-aligned sign-off row that always ends the slip.
            .RowCount = .RowCount + 1 : i = .RowCount - 1
            .Cells(i, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Bottom
            .Cells(i, 0).Text = "담당              확인              "

        End With ' frm인쇄.fp.Sheets(0)

        ' Restores the prompted globals so the one-off answers do not carry over to later prints.
        cfgFPJAN = cfgFPJAN리턴
        cfgDANGA_PR = cfgDANGA_PR리턴

        frm인쇄.F로딩초기화(False)

        ' Settings 0 and 2 print at once by calling the print button handler with placeholder
        ' arguments; any other value opens frm인쇄 modally.
        If cfgFORMDIRECT = 0 Or cfgFORMDIRECT = 2 Then
            Me.frm인쇄.bt즉시인쇄_Click((New System.Object), (New System.EventArgs))

        Else
            Me.frm인쇄.ShowDialog()
        End If


    End Sub



End Class
