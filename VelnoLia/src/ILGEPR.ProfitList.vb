Option Explicit On
Partial Public Class ILGEPR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Incremented once for every slip row read, including rows later left out by the wch check,
    ''' and reset to zero when the progress bar maximum is set.
    ''' </summary>
    Dim n진행값 As Integer
    ''' <summary>
    ''' Set to True only at the very end of F매출이익리스트, so it stays unchanged when F매출이익리스트 exits early.
    ''' </summary>
    Dim wcb As Boolean
    Dim wcd As String
    ''' <summary>
    ''' List of slip numbers. A slip row gets a sheet row only when ascan finds its NO here.
    ''' </summary>
    Dim wch() As Integer
    ''' <summary>
    ''' wci and wcj become the third and fourth entries of every sheet's title array.
    ''' </summary>
    Dim wci As String
    Dim wcj As String

    ''' <summary>
    ''' Sets up titles and the column layout in wcv, then fills one sheet per day that has matching
    ''' rows, with a totals step after each sheet.
    ''' </summary>
    Private Sub F매출이익리스트()
        ' Nothing is built unless 매크로 returns True for this code.
        If 매크로(9732) = False Then Exit Sub
        If MDAY1 = wcd Then
            wcv.SubTitle = {YEAR4(MDAY1) & "년 " & YOIL(CTOD(MDAY1), False) & ""}
        Else
            wcv.SubTitle = {YEAR4(MDAY1) & "년 ~ " & YEAR4(wcd)}
        End If
        ' A range longer than one day needs several sheets, one per day.
        If MDAY1 <> wcd Then
            wcv.is일반멀티쉬트 = True
        Else
            wcv.is일반멀티쉬트 = False
        End If
        ' One title entry is added for each sheet in the day loop, so the list must start empty.
        wcv.a복수쉬트Title = New ArrayList
        wcv.c환경폭디폴트 = "매출;월;사업자번호;코드;"
        wcv.c환경줄디폴트 = ""
        wcv.c환경폰트디폴트 = "125%,1,13<일자>130%,0,12<단가>105%,1,13<점포명>105%,0,12<적요>110%,0,12<품명>100%,0,13<수량>115%,1,13<매출>110%,0,12<입금계좌>105%,0,13<외상>105%,0,13<잔액>115%,1,13<원가>105%,1,11                                                                                                   "
        ' ae is the column catalogue. The loop below reads field name from index 1, code from 2,
        ' length from 4 and header from 5.
        Dim ae As System.Array = F017_매출이익리스트()
        Dim g = "매출>" + "F017_매출이익리스트" + ".필드명"
        Dim f As String = "매출이익리스트"
        ' The first two characters of Fa give the column count, and column idx takes its two-digit
        ' catalogue index from position 4*idx-1. For example, idx 2 reads characters 7 and 8.
        Dim Fa As String = util.cfgRead(g, ae(0, 0), "")
        ' A missing or zero count falls back to the default selection in ae(0,0) and saves it.
        If Val(SUBS(Fa, 1, 2)) = 0 Then
            Fa = ae(0, 0)
            cfg(g, Fa)
        End If
        If cfgRead(f, "", "") <> "" Then wcv.Text = TRIM(cfgRead(f, "", "")) Else wcv.Text = "매출이익리스트.889"
        wcv.Title = wcv.Text                     '출력시 타이틀
        Dim ILSu As Integer = Val(SUBS(Fa, 1, 2))
        ' When the selection fails CHK_FORM, the cursor is restored and F작업모드(False) is called
        ' before leaving.
        If CHK_FORM(ILSu, ae.GetUpperBound(0), Fa, "") = False Then Cursor = Cursors.Arrow : F작업모드(False) : Exit Sub
        ' Per column: 0 field name, 1 length, 2 header, 3 code, 4 catalogue index minus one.
        ReDim wcv.spFIELD(ILSu - 1, 4)
        Dim idx, FIndex As Integer
        For idx = 1 To ILSu
            FIndex = Val(SUBS(Fa, 4 * idx - 1, 2))
            wcv.spFIELD(idx - 1, 0) = ae(FIndex, 1)       '필드명
            ' The first column gets an empty length, so its cells are always written as plain text
            ' further down.
            If idx = 1 Then wcv.spFIELD(idx - 1, 1) = "" Else wcv.spFIELD(idx - 1, 1) = ae(FIndex, 4)  '길이
            wcv.spFIELD(idx - 1, 2) = ae(FIndex, 5)            '헤드
            wcv.spFIELD(idx - 1, 3) = ae(FIndex, 2)                       '코드
            wcv.spFIELD(idx - 1, 4) = FIndex - 1
        Next idx
        wcv.F항목변경값불러오기(g, 0)

        ReDim wcv.spEXTEND(-1, -1)
        wcv.fp정의(True, True)                            '엉뚱한 숫자 들어감
        Using conMy As New OleDb.OleDbConnection(ConnStr)
        conMy.Open()
        ' If the slips cannot be read, the method leaves before any sheet is filled.
        If F전표읽기(conMy, True) = False Then Cursor = Cursors.Arrow : F작업모드(False) : Exit Sub
        Dim jj, kk, ZCODE, ZQTY, ZCHECK, GURAE As Integer
        Dim ZNAME, ss, CASH As String
        Dim COST, iSAEOP As Integer
        Dim vAMT, ZPRICE, ITEMDC, iMargin, iMong, iWanBul, 체크, 완불, 순이수금, 시작잔액, 원가 As Decimal
        Dim oVal As Object
        ' This whole-range filter is used only to size the progress bar; each day replaces it
        ' below.
        If Me.ck전체번호.Checked = True Then
            dv전표.RowFilter = "FDATE>='" & MDAY1 & "' AND FDATE<='" & wcd & "'"
        Else
            ' Unless all numbers are wanted, DANGA must lie between the two up-down values,
            ' inclusive.
            dv전표.RowFilter = "FDATE>='" & MDAY1 & "' AND FDATE<='" & wcd & "' AND DANGA>=" & up시작.Value & " AND DANGA<=" & up끝.Value
        End If
        ' The sort sets the row order inside each day's sheet.
        dv전표.Sort = "FDATE,NO,JJ"
        PBar1.Maximum = dv전표.Count : n진행값 = 0
        Cursor = Cursors.Arrow
        Dim oCount As Integer = 0
        Dim mday As String = MDAY1
        ' Walks every day from MDAY1 to wcd. A day with no rows gets no sheet, except in a one-day
        ' report, which always gets one even if empty.
        Do While mday <= wcd
            If Me.ck전체번호.Checked = True Then
                dv전표.RowFilter = "FDATE='" & mday & "'"
            Else
                dv전표.RowFilter = "FDATE='" & mday & "' AND DANGA>=" & up시작.Value & " AND DANGA<=" & up끝.Value
            End If
            If MDAY1 = wcd Or dv전표.Count > 0 Then
                ' The first sheet reuses sheet 0, and each later one is a clone of wcv.fpS. That
                ' keeps oCount equal to the sheet index.
                If oCount > 0 Then wcv.fp.Sheets.Add(fpUTIL.fpClone(wcv.fpS))
                With wcv.fp.Sheets(oCount)
                    .SheetName = mday
                    ' Title entries are added in step with the sheets, so entry n belongs to sheet
                    ' n.
                    wcv.a복수쉬트Title.Add({wcv.Title, YEAR4(mday) & "년 " & YOIL(CTOD(mday), False) & "", wci, wcj})
                    .RowCount = 0
                    For idx = 0 To dv전표.Count - 1
                        n진행값 = n진행값 + 1
                        ZCODE = CType(dv전표(idx).Item("DANGA"), Integer)
                        ss = CType(dv전표(idx).Item("CHAT"), String)
                        ZQTY = CType(dv전표(idx).Item("QTY"), Integer)
                        jj = CType(dv전표(idx).Item("JJ"), Integer)
                        ZQTY = CType(dv전표(idx).Item("QTY"), Integer)
                        kk = CType(dv전표(idx).Item("NO"), Integer)
                        iSAEOP = CType(dv전표(idx).Item("SNO"), Integer)
                        vAMT = CType(dv전표(idx).Item("AMT"), Decimal)
                        ZPRICE = CType(dv전표(idx).Item("PRICE"), Decimal)
                        iMong = CType(dv전표(idx).Item("MONG"), Decimal)
                        iWanBul = CType(dv전표(idx).Item("WANBUL"), Decimal)
                        ZCHECK = CType(dv전표(idx).Item("CHECKNO"), Integer)
                        GURAE = CType(dv전표(idx).Item("GURAE"), Integer)
                        ZNAME = CType(dv전표(idx).Item("NAME"), String)
                        ' Reset for each row so a value from an earlier row never reaches the CASH
                        ' or CHAT columns. Only the non-negative cost call receives these two.
                        COST = -1
                        CASH = ""
                        If ascan(wch, kk) > -1 Then
                            .RowCount += 1
                            Dim Row = .RowCount - 1
                            ' Only JJ values 1, 3, 19 and 22 get a cost and margin. Every other
                            ' row shows zero margin and zero rate.
                            If ascan(New Integer() {1, 3, 19, 22}, jj) > -1 Then
                                ' The rate is margin over ITEMDC times 100. For example, margin
                                ' 300 and ITEMDC 1500 give 20, and ITEMDC 0 gives 0 instead of a
                                ' division error.
                                If vAMT >= 0 Then
                                    원가 = Q원가(oDatePrice, ss, ZQTY, jj, iSAEOP, vAMT, ZPRICE, ZCODE, COST, CASH)
                                    iMargin = ITEMMARG(iSAEOP, ZPRICE, 원가, vAMT)
                                    완불 = iWanBul
                                    ITEMDC = iMong
                                    순이수금 = iMong + iWanBul
                                    체크 = vAMT
                                    If ITEMDC = 0 Then
                                        시작잔액 = 0
                                    Else
                                        시작잔액 = (iMargin / ITEMDC) * 100
                                    End If
                                Else
                                    ' For a negative amount with svBANIB_SUN at 0, the margin is
                                    ' computed with COST -1 and empty CASH, then negated.
                                    ' Otherwise the margin is zero.
                                    If svBANIB_SUN = 0 Then
                                        원가 = Q원가(oDatePrice, ss, ZQTY, jj, iSAEOP, vAMT, ZPRICE, ZCODE, -1, "")
                                        iMargin = ITEMMARG(iSAEOP, ZPRICE, 원가, vAMT)
                                        iMargin = -iMargin
                                    Else
                                        iMargin = 0 : 원가 = 0
                                    End If
                                    완불 = -ABS(iWanBul)
                                    ' Payment values are forced negative whatever their stored
                                    ' sign, so MONG 500 or -500 both become -500.
                                    ITEMDC = -ABS(iMong)
                                    순이수금 = -ABS(iMong + iWanBul)
                                    체크 = -ABS(vAMT)
                                    ' Dividing by the magnitude keeps the rate's sign the same as
                                    ' the margin's. For example, margin -200 with ITEMDC -1000
                                    ' gives -20.
                                    If ITEMDC = 0 Then
                                        시작잔액 = 0
                                    Else
                                        시작잔액 = (iMargin / ABS(ITEMDC)) * 100
                                    End If
                                End If
                            Else
                                iMargin = 0 : 시작잔액 = 0 : 원가 = 0 : ITEMDC = 0 : 완불 = 0 : 순이수금 = 0 : 체크 = 0
                            End If
                            ' Each configured column takes its value from the code in spFIELD
                            ' column 3. An unknown code leaves that cell untouched.
                            For FIndex = 0 To wcv.spFIELD.GetUpperBound(0)
                                Dim isskip As Boolean = False
                                Dim CODE = wcv.spFIELD(FIndex, 3)
                                Select Case CODE
                                    ' Numbering starts at 1 in every sheet, because Row counts
                                    ' only the rows added to the current sheet.
                                    Case "NO" : oVal = Row + 1
                                    Case "GURAE" : oVal = KSTR2(jj, 0)
                                    Case "CASH"
                                        ' The name is looked up by COST only when COST is positive
                                        ' and VIP유료 allows it.
                                        If COST > 0 And VIP유료(False) Then
                                            oVal = GuraeReadFast(conMy, "CHAT", COST, False, False)
                                        Else
                                            oVal = ""
                                        End If
                                    Case "CHAT" : If VIP유료(False) Then oVal = CASH Else oVal = ""
                                    Case "BIGO"
                                        ' For JJ 7 or 8 with a positive amount, the bracketed
                                        ' amount replaces the stored BIGO text.
                                        If (jj = 7 Or jj = 8) And vAMT > 0 Then
                                            oVal = "[" & BISTR(vAMT, 0, 0, "") & "]외수금"
                                        Else
                                            oVal = NullToStr(dv전표(idx)("BIGO"))
                                        End If
                                    Case "PBIGO" : oVal = NullToStr(dv전표(idx)("SHOPBIGO"))
                                    Case "GCODE"
                                        oVal = NullToStr(dv전표(idx)("GCODE"))
                                        If NullToStr(dv전표(idx)("GNAME")).Trim.Length > 0 Then oVal &= "[" & NullToStr(dv전표(idx)("GNAME")) & "]"
                                    Case "W_CASH"
                                        ' The W_SAVE prefix is added only when GURAE is positive.
                                        Dim T As String = "" : If GURAE > 0 Then T &= "[" & NullToStr(dv전표(idx)("W_SAVE")) & "]"
                                        oVal = T & ZNAME
                                    ' ITEM and MARGR get a value only for a positive SNO, else 0
                                    ' (TRA takes no "" in a formatted column).
                                    Case "ITEM" : If iSAEOP > 0 Then oVal = 체크 Else oVal = 0
                                    Case "MARGR" : If iSAEOP > 0 Then oVal = ZPRICE Else oVal = 0
                                    Case "외상" : oVal = ITEMDC
                                    Case "완불" : oVal = 완불
                                    Case "JODATE" : oVal = NullToStr(dv전표(idx)("JODATE"))
                                    Case "qty" : oVal = ZQTY
                                    Case "cost" : oVal = 원가
                                    Case "매출"
                                        oVal = iMargin
                                    Case "순이수금" : oVal = 순이수금
                                    Case "시작잔액" : oVal = 시작잔액
                                    Case Else : isskip = True
                                End Select
                                If isskip = True Then Continue For
                                ' With no length the value goes in as text. Numbers pass through
                                ' f숫자소트변환 with the column length, and anything else is formatted
                                ' by TRA.
                                If wcv.spFIELD(FIndex, 1) = "" Then
                                    .Cells(Row, FIndex).Text = oVal
                                ElseIf drTYPE(oVal) = "숫자" Then
                                    .Cells(Row, FIndex).Value = wcv.f숫자소트변환(oVal, wcv.spFIELD(FIndex, 1))
                                Else
                                    .Cells(Row, FIndex).Text = TRA(oVal, wcv.spFIELD(FIndex, 1), , -1, -1)
                                End If
                            Next FIndex
                        End If
                    Next idx
                    ' Totals are written once a day's rows are complete, before the next sheet
                    ' starts.
                    wcv.P합계출력(wcv.fp.Sheets(oCount), 0)
                End With
                oCount += 1
            End If
            ' Moves mday on by one day, back into the text format the loop compares.
            mday = DTOC(CTOD(YEAR4(mday)).AddDays(1), False, 0)
        Loop
        End Using
        wcb = True
    End Sub
#Region " Windows 폼 디자이너에서 생성된 코드 "
#End Region
    ''' <summary>
    ''' Print form holding the spreadsheet, the column layout and the sheet titles that F매출이익리스트 fills.
    ''' </summary>
    Dim wcv As frmPRINT
End Class
