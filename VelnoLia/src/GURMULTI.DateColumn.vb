Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports FarPoint.Win.Spread

Partial Public Class GURMULTI
    Inherits System.Windows.Forms.Form


    '-- 전표 Format 을 반환한다.
    Public Function F날짜란(ByVal ParamConn As System.Data.OleDb.OleDbConnection, ByVal nRow검색창 As Integer, ByVal nPage As Integer) As String
        '-- 리스트의 날짜 칼럼의 Format 을 반환한다.
        Dim vdate As String = ""
        ' nRow is reused as the index for two separate passes over ar날짜란정의, the layout table whose
        ' column 0 holds an item name and column 1 its printed width.
        Dim nRow As Integer
        ' BLANK stays False unless the first pass over ar날짜란정의 finds a matching item; it then changes
        ' both the range format and the padding of the date block.
        Dim BLANK As Boolean
        Dim xDay As String
        ' vc4 holds the single date text used when no date range is printed, and by the 거래처명 item.
        Dim vc4 As String

        Dim svC3명 As String
        Dim nI거래처 As Integer
        Dim nJ거래처 As Integer
        Dim nL거래처 As Integer
        Dim nSa번호 As Integer
        Dim sv거래처 As String
        Dim sv대표번호 As String
        Dim sv대표비고 As String
        Dim sv항목 As String


        ' With the issue-date box checked, the picker's date overrides the C4 cell of the selected
        ' search row, so every slip printed in this mode shares one date.
        If ck발행일지정.Checked = True Then
            vc4 = DTOC4(dt발행일.Value, False)
        Else
            vc4 = FpS.Cells(nRow검색창, fp검색창유틸.pos("C4", True, True)).Text
        End If

        ' Every row value comes from grid row nRow검색창, and fp검색창유틸.pos locates each column by name, so the
        ' column order in the grid does not change what is read.
        svC3명 = FpS.Cells(nRow검색창, fp검색창유틸.pos("C3명", True, True)).Text
        ' vjv is not declared here; it is form-level state written on each call and then passed to
        ' F대표비고 and ILUTIL.RECENT_DATE.
        vjv = SUBS(FpS.Cells(nRow검색창, fp검색창유틸.pos("매출처코드", True, True)).Text, 3, 10000000) '-- 매출처코드
        nI거래처 = drVAL(FpS.Cells(nRow검색창, fp검색창유틸.pos("매출처번호", True, True)).Text, True)
        ' CInt on an empty cell Value gives 0, so a row without these numbers yields 0, and the
        ' branches below treat 0 or less as absent and print a blank field instead of querying; a
        ' non-numeric value would throw.
        nJ거래처 = CInt(FpS.Cells(nRow검색창, fp검색창유틸.pos("매입처번호", True, True)).Value)
        nSa번호 = CInt(FpS.Cells(nRow검색창, fp검색창유틸.pos("", True, True)).Value)
        nL거래처 = CInt(FpS.Cells(nRow검색창, fp검색창유틸.pos("업종번호", True, True)).Value)

        ' F대표비고 returns an array; element 0 is kept as sv대표번호 and element 1 as sv대표비고.
        sv대표번호 = F대표비고(ParamConn, vjv, nL거래처, nI거래처, nJ거래처)(0)
        sv대표비고 = F대표비고(ParamConn, vjv, nL거래처, nI거래처, nJ거래처)(1)


        ' Exit For stops at the first item that passes drAT's test, so later items cannot reset
        ' BLANK.
        For nRow = 0 To ar날짜란정의.GetUpperBound(0)
            If drAT(9000015, ar날짜란정의(nRow, 0), False) > 0 Then BLANK = True : Exit For
        Next nRow

        ' Both pickers are compared through their DTOC text, so the single-day branch runs
        ' whenever they format to the same string, and the range branch otherwise.
        If DTOC(dt1.Value, False, 0) = DTOC(dt2.Value, False, 0) Then
            ' cfgDISP_DATE 1 or 2 gives a formatted date plus weekday, 3 prints no date at all,
            ' and any other value builds the text from its parts.
            Select Case config.cfgDISP_DATE
                Case 1, 2
                    vdate = DTOC4영문지원(dt1.Value, False, config.cfgDISP_DATE) + "   " + YOIL(dt1.Value, True) + ""
                Case 3
                    vdate = ""
                Case Else
                    ' Under the default cfgFPGDATE, month 3 and day 5 put "03 / 05 (" after the
                    ' year, then YOIL's weekday and ")", with nothing between the year and the
                    ' month; cfgFPGDATE 2 stops after the month and 3 appends two spaces instead.
                    vdate = dt1.Value.Year.ToString & ""
                    Select Case config.cfgFPGDATE
                        Case 2
                            vdate = vdate & STRZERO(dt1.Value.Month, 2) & ""
                        Case 3
                            vdate = vdate & "  "
                        Case Else
                            vdate = vdate & STRZERO(dt1.Value.Month, 2) & " / " & STRZERO(dt1.Value.Day, 2) & " (" & YOIL(dt1.Value, False) & ")"
                    End Select
            End Select
        Else
            '-- 전표에 날자가 들어가는 경우 찍는다.
            Select Case config.cfgDISP_DATE
                Case 1, 2
                    ' Only print-condition index 0 prints the range here; any other index prints
                    ' the single date from vc4, passed through CTOD so it can be reformatted and
                    ' given a weekday.
                    If cb출력조건.SelectedIndex = 0 Then
                        If BLANK Then
                            ' When BLANK is set the range uses plain DTOC with no weekday, which
                            ' keeps it shorter ahead of the 19-column padding applied below.
                            vdate = DTOC(dt1.Value, False, 0) + " - " + DTOC(dt2.Value, False, 0)
                        Else
                            vdate = DTOC4영문지원(dt1.Value, False, config.cfgDISP_DATE) + "  " + YOIL(dt1.Value, True) _
                                + " - " + DTOC4영문지원(dt2.Value, False, config.cfgDISP_DATE) + "  " + YOIL(dt2.Value, True) + ""
                        End If
                    Else
                        vdate = DTOC4영문지원(CTOD(vc4), False, config.cfgDISP_DATE) + "  " + YOIL(CTOD(vc4), True) + ""
                    End If
                Case 3
                    vdate = ""
                Case Else
                    ' Unlike the branch for cfgDISP_DATE 1 or 2, this default branch prints the
                    ' range for index 2 as well as 0.
                    If cb출력조건.SelectedIndex = 0 Or cb출력조건.SelectedIndex = 2 Then
                        If BLANK Then
                            vdate = DTOC(dt1.Value, False, 0) + " - " + DTOC(dt2.Value, False, 0)
                        Else
                            vdate = DTOC4(dt1.Value, False) + "  " + YOIL(dt1.Value, False) + " - " + DTOC4(dt2.Value, False) + "  " + YOIL(dt2.Value, False) + ""
                        End If
                    Else
                        ' Here vc4 is printed as it stands, and CTOD is used only to derive the
                        ' weekday.
                        vdate = vc4 + "  " + YOIL(CTOD(vc4), False) + ""
                    End If
            End Select
        End If

        xDay = ""
        ' b수주만인쇄 is form-level; when True the marker is appended to the date text and counts toward
        ' the 19-column width.
        If b수주만인쇄 = True Then xDay = "(미)"

        ' With BLANK set, prtASPACE pads the date block to 19 columns so the layout fields that
        ' follow start at a fixed position; otherwise the block keeps its natural length and later
        ' fields shift with it.
        If BLANK Then
            sv거래처 = prtASPACE(vdate & xDay, 19, " ")
        Else
            sv거래처 = vdate & xDay
        End If


        ' Second pass: each layout item appends one field, normally padded by prtASPACE to the
        ' width in ar날짜란정의 column 1, so the row order in ar날짜란정의 is the left-to-right order on the slip; a
        ' width that CInt cannot convert throws.
        For nRow = 0 To ar날짜란정의.GetUpperBound(0)
            sv항목 = ar날짜란정의(nRow, 0)
            ' Case expressions such as config.SaName(0) are evaluated at run time and compared in
            ' order, and the first match wins, so an item name equal to two cases only takes the
            ' earlier one.
            Select Case sv항목
                Case config.SaName(0)
                    sv거래처 = sv거래처 & (prtASPACE(svC3명, CInt(ar날짜란정의(nRow, 1)), " "))
                Case "대표비고"
                    sv거래처 = sv거래처 & "" & (prtASPACE(sv대표번호, CInt(ar날짜란정의(nRow, 1)), " "))
                Case "대표번호"
                    sv거래처 = sv거래처 & "" & (prtASPACE(sv대표비고, CInt(ar날짜란정의(nRow, 1)), " "))
                Case "거래처명"
                    ' This item prints a date: the dt1–dt2 range with weekdays for index 0,
                    ' otherwise vc4 with its weekday, whether or not the two pickers match.
                    If cb출력조건.SelectedIndex = 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DTOC4(dt1.Value, False) + " " + YOIL(dt1.Value, False) + " - " + DTOC4(dt2.Value, False) + " " + YOIL(dt2.Value, False) + "", CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE(vc4 + " " + YOIL(CTOD(vc4), False) + "", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "거래처년수"
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("거래처년수", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))

                Case "공급자대체"
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("공급자대체", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))
                Case "공급자대표자"
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("공급자대표자", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))
                Case "직원명"
                    ' Each of these items reads its field through GuraeReadFast keyed by nJ거래처;
                    ' when that number is 0 or less the same width is still filled with padding so
                    ' later columns stay aligned.
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "홍길동", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "직급명"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "직급", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "직책명"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "직책", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "거래처별칭"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "거래처별칭", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "거래처별칭2"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "거래처별칭2", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "완전별칭"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "완전별칭", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case "매출처별칭"
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "매출처별칭", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    ' The field joins the trimmed drSTR text of the customer number with PSTR of
                    ' the caller's page number; the trailing .Trim applies only to the literal,
                    ' not to the joined text.
                    sv거래처 = sv거래처 + "" + (prtASPACE(drSTR(nI거래처, 4).Trim + "" + PSTR(nPage) + "".Trim, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(drSTR(nI거래처, 4), CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                Case config.SaName("") + ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.SaName(""), CInt(ar날짜란정의(nRow, 1)), " "))
                Case config.SaName("") + ""
                    ' SaReadFast is called only for a positive nSa번호; otherwise a padded blank
                    ' keeps the width.
                    If nSa번호 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.SaReadFast(ParamConn, "", nSa번호, True), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case config.SaName("") + ""
                    If nSa번호 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.SaReadFast(ParamConn, "", nSa번호, True), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(TIME(False, True), CInt(ar날짜란정의(nRow, 1)), " "))
                Case "", "", "", "", ""
                    sv거래처 = sv거래처 & REPL("", CInt(ar날짜란정의(nRow, 1)))
                Case ""
                    ' The five config texts cfgFPDO1 to cfgFPDO5 are printed as they stand within
                    ' their widths.
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.cfgFPDO1, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.cfgFPDO2, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.cfgFPDO3, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.cfgFPDO4, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.cfgFPDO5, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    ' RECENT_DATE is queried only when MainUt.VIP유료 returns True; otherwise a
                    ' blank field of the same width is written.
                    If MainUt.VIP유료(False) Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(ILUTIL.RECENT_DATE(nJ거래처, vjv, nI거래처), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    ' Example: when the row's 업종번호 is 22, ASCAN returns an index above -1 and the
                    ' GuraeReadFast value for nJ거래처 is printed; 20 is not in the list, so
                    ' config.svCOMPTEL is printed instead.
                    Dim n업종() As Integer = {19, 22, 26}
                    If ASCAN(n업종, nL거래처) > -1 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE(config.svCOMPTEL, CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(config.xID, CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    If nJ거래처 > 0 Then
                        ' The supplier number itself is printed through PSTR, not a value read
                        ' from the database.
                        sv거래처 = sv거래처 + "" + (prtASPACE(PSTR(nJ거래처), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    If nJ거래처 > 0 Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.GuraeReadFast(ParamConn, "", nJ거래처, False, False), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case config.SaName("") + ""
                    ' SaReadFast is called only when nSa번호 is positive and MainUt.F특수업종(5) returns
                    ' True.
                    If nSa번호 > 0 AndAlso MainUt.F특수업종(5) Then
                        sv거래처 = sv거래처 + "" + (prtASPACE(DBUtil.SaReadFast(ParamConn, "", nSa번호, True), CInt(ar날짜란정의(nRow, 1)), " "))
                    Else
                        sv거래처 = sv거래처 + "" + (prtASPACE("", CInt(ar날짜란정의(nRow, 1)), " "))
                    End If
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))
                Case ""
                    sv거래처 = sv거래처 + "" + (prtASPACE(VatUtil.sv공급자대체("", "", "", False, 0), CInt(ar날짜란정의(nRow, 1)), " "))
                ' An item name with no matching case appends nothing, so it takes up no width on
                ' the line.
                Case Else
                    '-- 2005년 10월 20일
                    sv거래처 = sv거래처 & ""
            End Select

        Next nRow



        ' The result is the date block followed by every layout field in ar날짜란정의 order, as one line.
        F날짜란 = sv거래처

    End Function


End Class
