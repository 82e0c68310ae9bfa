Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    Private i품목 As Integer
    Private i순번 As Integer
    Private i거래처A As Integer
    Private i거래처B As Integer
    Private i사원 As Integer
    Private arwf As Decimal
    Private d행단가 As Decimal
    Private arwh As Decimal
    Private arwi As Decimal
    Private arwk As Integer
    Private arxa As ArrayList
    Private arxb As ArrayList
    Private arxe As ArrayList
    Private arxm As ArrayList
    Private arxn As ArrayList
    Private arxo As ArrayList
    Private arxw As ArrayList
    Private aryw As ArrayList
    Private arzw As ArrayList
    Private asac As ArrayList
    Private i장부구분 As Integer
    ''' <summary>
    ''' asbf, asbm and asbt are running totals. Every row adds d마진 to all three and nothing here
    ''' resets them, so they keep growing across rows.
    ''' </summary>
    Private asbf As Decimal
    Private asbm As Decimal
    Private asbt As Decimal
    Private asbu As String
    Private i현재행 As Integer
    Private ascf As CDatePrice
    ''' <summary>
    ''' d출력수량 to asdt are the figures of the line being printed. Most are set again on every call,
    ''' but asdl and asdm are only ever set to 7 here and otherwise keep their earlier values.
    ''' </summary>
    Private d출력수량 As Decimal
    Private d출력단가 As Decimal
    Private d마진 As Decimal
    Private d마진율 As Decimal
    Private asdl As Decimal
    Private asdm As Decimal
    Private d원가 As Decimal
    Private asdo As Decimal
    Private asdp As Decimal
    Private asdq As Decimal
    Private asdr As Decimal
    Private asds As Decimal
    Private asdt As Decimal
    Private asdu As String
    Private asdw As String
    Private asdy As String
    Private asdz As String
    Private asea As String
    Private s사원명 As String
    Private asec As String
    Private ased As String
    Private asee As String
    Private asef As String
    Private aseg As String

#Region "--------원 장 입 력-----------"

    ''' <summary>
    ''' Fills one print line for the row at i현재행. It first searches earlier years for history text,
    ''' then sets amounts and remark text according to the kind code i계정, writes the year columns
    ''' at grid row xROWC, and finally hands the row either to a history routine or to F출력행채우기. In
    ''' merged mode it can move i현재행 forward over several rows.
    ''' </summary>
    Private Sub F원장행채우기(ByVal oConn As OleDbConnection, ByVal xROWC As Integer) '원장입력
        Dim sCMD As OleDbCommand
        Dim nCnt As Integer
        Dim nSRSQ As Integer
        Dim sRowYY As String
        Dim nRowSQ As Integer
        Dim nYear As Integer
        Dim z2 As Boolean
        Dim bFound2 As Boolean
        Dim bFound1 As Boolean
        Dim X1 As Boolean
        Dim X2 As Boolean
        Dim X3 As Boolean
        Dim nKind As Integer
        Dim iWhere As Integer
        Dim nArwa0 As Integer
        Dim nArvz0 As Integer
        Dim nArvx0 As Integer
        Dim iCtl As Integer
        Dim nArwb0 As Integer
        Dim nSRSQ2 As Integer
        Dim sINQYY As String 'ARV
        Dim nINQNO As Integer
        Dim nREQQT1 As Decimal
        Dim nREQSQ As Integer
        Dim rdr As OleDbDataReader
        Dim sINQYY1 As String 'ARV
        Dim sREQNO As String 'RGT
        Dim nRate As Decimal
        Dim nSumReqAmt As Decimal

        sINQYY1 = ""
        sREQNO = ""

        sCMD = oConn.CreateCommand

        ' X1, X2 and X3 record whether the REQQT2, REQQT4 and REQQT5 columns are printed. X3 gates
        ' the history search, and X1 and X2 decide whether one finding is enough to stop it.
        X1 = util.HSCAN(frm출력.spFIELD, "REQQT2") > -1
        X2 = util.HSCAN(frm출력.spFIELD, "REQQT4") > -1
        X3 = util.HSCAN(frm출력.spFIELD, "REQQT5") > -1

        If X3 And util.ASCAN(New Integer() {1, 2, 3, 4, 14}, i계정) > -1 And rd개별처리.Checked Then
            sINQYY = CStr(arwu(i현재행))
            nREQSQ = CInt(arxe(i현재행))
            nINQNO = CInt(arxb(i현재행))
            nSRSQ2 = CInt(arxa(i현재행))
            z2 = False
            ased = ""
            asee = ""
            asef = ""
            aseg = ""
            ' Years are searched from the row's own year down to config.svSTARTYEAR, newest first,
            ' with one query per year. For example, a 2015 row with a start year of 2012 needs at
            ' most four queries.
            For nYear = util.nYYYY(sINQYY) To config.svSTARTYEAR Step -1
                sINQYY1 = "" & util.cYY(nYear) & ""
                sCMD.CommandText = sINQYY1 & "" & CStr(nINQNO) & "" & sINQYY & ""
                ' A failed query shows its message and leaves the method at once, so neither the
                ' grid columns nor the final handler are reached for this row.
                Try
                    rdr = sCMD.ExecuteReader()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return
                End Try
                Do While rdr.Read()
                    sRowYY = CStr(rdr(""))
                    nRowSQ = CInt(rdr(""))
                    ' Result rows with a blank year are ignored.
                    If sRowYY.Trim().Length > 0 Then
                        nKind = CInt(rdr(""))
                        nSRSQ = CInt(rdr(""))
                        nREQQT1 = CDec(rdr(""))
                        ' Only rows that sort before the current one count; the year is joined
                        ' with the sequence formatted to width 5 and compared as text. Within one
                        ' year a later match overwrites an earlier one, because bFound1 is set
                        ' only after the reader is closed.
                        If Not bFound1 And sRowYY & util.drSTR(nRowSQ, 5) < sINQYY & util.drSTR(nREQSQ, 5) And nSRSQ = nSRSQ2 And util.ASCAN(New Integer() {1, 3, 14}, nKind) > -1 Then
                            ased = sRowYY & "" & MainUt.KSTR2(nKind, 0) & "" & util.TRA(nREQQT1, config.xxPICPR, "", -1, -1)
                        End If
                        ' Same ordering test for the second kind of history. It has no
                        ' sequence-group filter, and it fills three texts that must all be
                        ' non-blank to count as found.
                        If Not bFound2 And sRowYY & util.drSTR(nRowSQ, 5) < sINQYY & util.drSTR(nREQSQ, 5) And util.ASCAN(New Integer() {2, 4}, nKind) > -1 Then
                            asee = sRowYY
                            asef = util.NullToStr(rdr(""))
                            aseg = util.TRA(util.NullToNum(rdr("")), config.xxPICPR, "", -1, -1)
                        End If
                    End If
                Loop
                rdr.Close()
                ' Once the first history text exists, the search stops if REQQT4 is not printed,
                ' since the second result would not be shown.
                If ased.Trim().Length > 0 Then
                    bFound1 = True
                    If Not X2 Then
                        Exit For
                    End If
                End If
                ' Likewise, once the second history is complete the search stops if REQQT2 is not
                ' printed.
                If asee.Trim().Length > 0 And asef.Trim().Length > 0 And aseg.Trim().Length > 0 Then
                    bFound2 = True
                    If Not X1 Then
                        Exit For
                    End If
                End If
                If bFound1 And bFound2 Then
                    Exit For
                End If
            Next
        End If

        ' d마진 from this call is added to the three running totals for the row. The merge loop
        ' below calls F원가마진계산 again for each row it takes in.
        F원가마진계산(ascf, s전표, i순번, i계정, i품목, d행수량, d행단가, arwh, arwk, d원가, d마진, d마진율, False)
        asbt += d마진
        asbm += d마진
        asbf += d마진

        ' i거래처A above zero uses the stored text from aryv. If that is empty, it builds a
        ' price-change note, for example i거래처A 1200 gives " 단가변경 : 1200원", except for kinds 10, 15
        ' and 7.
        If i거래처A > 0 Then
            asdx = CStr(aryv(i현재행))
            If util.EMPTY(asdx) And i계정 <> 10 And i계정 <> 15 And i계정 <> 7 Then
                asdx = " 단가변경 : " & CStr(i거래처A) & "원"
            End If
        Else
            asdx = ""
        End If

        ' i품목 above zero takes three stored texts, and an empty asdz falls back to the same kind
        ' of note built from i품목.
        If i품목 > 0 Then
            asdy = CStr(arxo(i현재행))
            asdz = CStr(arxm(i현재행))
            asea = CStr(arxn(i현재행))
            If util.EMPTY(asdz) Then
                asdz = " 단가변경 : " & CStr(i품목) & "원"
            End If
        Else
            asdy = ""
            asdz = ""
            asea = ""
        End If

        If i계정 = 99 Or i계정 = 98 Then
            asdu = s적요.Trim() + "" + arxw(i현재행)
        Else
            asdu = s적요
        End If

        ' i사원 above zero uses the text from aryw and falls back to DBUtil.SaRead when that is
        ' empty.
        If i사원 > 0 Then
            s사원명 = CStr(aryw(i현재행))
            If util.EMPTY(s사원명) Then
                s사원명 = CStr(DBUtil.SaRead("", i사원, False))
            End If
        Else
            s사원명 = ""
        End If

        ' These are the default line figures. asdp is the absolute amount and asdr is the amount
        ' plus arwi, so arwh -500 and arwi 50 give asdo -500, asdp 500 and asdr -450.
        d출력수량 = d행수량
        asdh = arwf
        d출력단가 = d행단가
        asdo = arwh
        asdp = util.ABS(arwh)
        asdq = arwi
        asdr = arwh + arwi

        ' Both values are a per-row list entry times the quantity, so an entry of 300 and d행수량 4
        ' give 1200.
        asds = asac(i현재행) * d행수량
        asdt = arzw(i현재행) * d행수량

        asdv = util.StrIF(i순번 > 0, util.drSTR(i순번, 7), "")

        ' For kinds 5, 6 and 9 the quantity and d행단가 columns are zeroed before F합계누적.
        If i계정 = 5 Or i계정 = 6 Or i계정 = 9 Then
            d출력수량 = 0
            d출력단가 = 0
            F합계누적()
        ElseIf i계정 = 7 Or i계정 = 8 Or i장부구분 = -4 Then

            If i계정 = 7 Or i계정 = 8 Then
                '계약변경인 경우
                asdz = MainUt.BISTR(CInt(d행수량), 5, 0, "")
            ElseIf ILUTIL.is경비계정(CInt(d행수량)) Then
                asdz = MainUt.GURSTR_Full(CInt(d행수량))
                asdx = asdx & "" & util.TRIM(CStr(arzc(i현재행))) & ""
                asdq = 0
                asdr = arwh
            ElseIf ILUTIL.is경비계정(CInt(d행단가)) Then
                asdz = MainUt.GURSTR_Full(CInt(d행단가))
                asdx = asdx & "" & util.TRIM(CStr(arzc(i현재행))) & ""
                asdq = 0

                ' Kinds 12 and 30 print the amount with its sign reversed.
                If i계정 = 12 Or i계정 = 30 Then
                    asdo = arwh * -1
                    asdr = arwh * -1
                Else
                    asdo = arwh
                    asdr = arwh
                End If

            ElseIf (i계정 = 11 Or i계정 = 12) And arwi <> 0 Then
                ' asea keeps both arwh+arwi and arwh before arwh is replaced by arwi. These fields
                ' stay changed after the method ends, so arwh 1000 and arwi 200 give asea from
                ' 1200 and 1000, then arwh 200 and arwi 0, and asdo and asdr 200.
                asdz = MainUt.BISTR(23, 5, 0, "")
                asdx = util.TRIM(CStr(arzc(i현재행))) & "" & asdx & ""
                asea = util.TRG(arwh + arwi, config.xxPICGUM, "").Trim() & "" & util.TRG(arwh, config.xxPICGUM, "").Trim() & ""
                arwh = arwi
                arwi = 0
                asdo = arwh
                asdq = 0
                asdr = arwh + arwi

            Else
                asdz = ""
            End If

            ' Every branch of this group zeroes the quantity and d행단가 columns and then calls F합계누적.
            d출력수량 = 0
            d출력단가 = 0
            F합계누적()
        Else
            If util.ASCAN(New Integer() {11, 12, 28, 31}, i계정) > -1 Then
                asdz = "" & util.TRIM(CStr(arzc(i현재행))) & ""
                d출력수량 = 0
                d출력단가 = 0
                F합계누적()
            ElseIf util.ASCAN(New Integer() {29}, i계정) > -1 Then
                d출력수량 = 0
                d출력단가 = 0
                ' d행수량 is used as an index into config.GURARR only from 1 up to its last index;
                ' otherwise the raw number is printed.
                If d행수량 <= 0 Or d행수량 >= config.GURARR.Length Then
                    asdz = "" & util.PSTR(d행수량) & ""
                Else
                    asdz = "" & util.STRT(util.SUBS(config.GURARR(CInt(d행수량)), 6, 16), "", "") & ""
                End If
                F합계누적()
            ElseIf util.ASCAN(New Integer() {30}, i계정) > -1 Then
                d출력수량 = 0
                d출력단가 = 0
                If d행단가 <= 0 Or d행단가 >= config.GURARR.Length Then
                    asdz = "" & util.PSTR(d행단가) & ""
                Else
                    asdz = "" & util.STRT(util.SUBS(config.GURARR(CInt(d행단가)), 6, 16), "", "") & ""
                End If
                F합계누적()
            Else
                If util.HSCAN(frm출력.spFIELD, "REQQT2") > -1 Then
                    asdl = 7
                End If
                If util.HSCAN(frm출력.spFIELD, "REQQT3") > -1 Then
                    asdm = 7
                End If
                ' asdw is set only when the query returns a row, so with no match it keeps its
                ' previous value.
                If util.HSCAN(frm출력.spFIELD, "REQQT4") > -1 Then
                    sCMD.CommandText = _
                      "select REQQT4 from " & util.YEAR4(s전표) & " where " + _
                      "  ARV11=" & CStr(i계정) & _
                      " and ARV12=" & CStr(i거래처A) & _
                      " and ARV13=" & CStr(i순번)
                    rdr = sCMD.ExecuteReader()
                    If rdr.Read() Then
                        asdw = util.NullToStr(rdr("REQQT4"))
                    End If
                    rdr.Close()
                End If

                ' Merged mode adds up consecutive rows while s전표, i계정, i순번, i거래처A and i거래처B stay
                ' the same, and prints them as one line.
                If rd건별처리.Checked Then   '건별처리
                    '건별처리인 경우, 조건이 같으면 다 읽어서 한줄에 처리한다.

                    asbu = s전표
                    nArvx0 = i순번
                    nArvz0 = i계정
                    nArwa0 = i거래처A
                    nArwb0 = i거래처B
                    nCnt = 0
                    d출력수량 = 0
                    asdo = 0
                    asdp = 0
                    asdq = 0
                    asdr = 0
                    asds = 0
                    asdt = 0

                    Do While s전표 = asbu
                        iCtl = i현재행
                        nCnt = nCnt + 1
                        ' The change header is built from the first merged row only.
                        If nCnt = 1 Then
                            If arzc(i현재행).Trim() <> "" Then
                                asdz = "건변경 " & util.STRZERO(nArvx0, 3) & "" & arzc(i현재행).Trim() & "" & util.TRIM(CStr(arxm(i현재행))) & "" & util.TRA(d행단가, config.xxPICPR, "", -1, -1).Trim() & "" & util.TRA(d행수량, config.xxPICEA, "", -1, -1).Trim()
                            Else
                                asdz = "건변경 " & util.STRZERO(nArvx0, 3) & "" & util.TRIM(CStr(arxm(i현재행))) & "" & util.TRA(d행단가, config.xxPICPR, "", -1, -1).Trim() & "" & util.TRA(d행수량, config.xxPICEA, "", -1, -1).Trim()
                            End If
                        End If

                        ' The quantity is added unless the 여비 setting is non-zero and i품목 is in
                        ' config.x특수목적_비품목코드.
                        If util.cfg숫자("Account", "여비", "") = 0 Or Array.IndexOf(config.x특수목적_비품목코드, i품목) = -1 Then
                            d출력수량 = d출력수량 + d행수량
                        End If

                        asdo = asdo + arwh
                        asdp = asdp + util.ABS(arwh)
                        asdq = asdq + arwi
                        ' Kinds 17 to 19 subtract arwi from the amount instead of adding it.
                        If i계정 = 17 Or i계정 = 18 Or i계정 = 19 Then
                            asdr = asdr + (arwh - arwi)
                        Else
                            asdr = asdr + (arwh + arwi)
                        End If

                        asds = asds + asac(i현재행) * d행수량
                        asdt = asdt + arzw(i현재행) * d행수량

                        F원가마진계산(ascf, s전표, i순번, i계정, i품목, d행수량, d행단가, arwh, arwk, d원가, d마진, d마진율, False)
                        nSumReqAmt = nSumReqAmt + d마진
                        If nCnt > 1 Then
                            asbt = asbt + d마진
                            asbm = asbm + d마진
                            asbf = asbf + d마진
                        End If
                        F합계누적()
                        ' When the next row is past the end or any key differs, i현재행 goes back to
                        ' the last row merged and that row is reloaded, so i현재행 is left on the
                        ' last row that was consumed.
                        i현재행 = i현재행 + 1
                        If i현재행 > arwu.Count - 1 Then
                            i현재행 = iCtl
                            F현재행읽기(i현재행)
                            Exit Do
                        End If
                        F현재행읽기(i현재행)
                        If s전표 <> asbu Or nArvz0 <> i계정 Or _
                            nArvx0 <> i순번 Or nArwa0 <> i거래처A Or nArwb0 <> i거래처B Then
                            i현재행 = iCtl
                            F현재행읽기(i현재행)
                            Exit Do
                        End If
                    Loop

                    ' d마진 becomes the merged sum and d마진율 its percentage of the absolute total,
                    ' so 50 of 1000 gives 5; a zero total gives 0 and avoids dividing by zero.
                    d마진 = nSumReqAmt
                    If asdp = 0 Then
                        d마진율 = 0
                    Else
                        d마진율 = d마진 / asdp * 100
                    End If

                    ' Three merged rows, for example, append "2건 합산".
                    If nCnt > 1 Then
                        asdz = asdz & "" & util.PSTR(nCnt - 1) & "건 합산"
                    End If

                Else
                    ' For kinds 17 to 19 the rate is arwi as a percentage of arwh (0 when arwh is
                    ' 0), and the printed amount is arwh less arwi, so 2000 and 100 give 5 and
                    ' 1900.
                    If i계정 = 17 Or i계정 = 18 Or i계정 = 19 Then
                        If i거래처B > 0 Then
                            asdu = "" & util.TRIM(CStr(arzc(i현재행))) & "" & s적요
                        End If
                        If arwh = 0 Then
                            nRate = 0
                        Else
                            nRate = arwi / arwh * 100
                        End If
                        asdr = arwh - arwi
                        asec = util.TRA(nRate, "", "", -1, -1)
                    ElseIf i계정 = 20 Or i계정 = 22 Or i계정 = 23 Or i계정 = 26 Then
                        asdu = "" & util.TRIM(CStr(arzc(i현재행))) & "" & s적요
                    End If
                    F합계누적()
                End If
            End If
        End If

        ' The year text of s전표 goes into four columns of grid row xROWC, and the fourth column
        ' keeps only its first 7 characters.
        frm출력.fpS.Cells(xROWC, frm출력.pos("", True)).Text = util.YEAR4(s전표)
        frm출력.fpS.Cells(xROWC, frm출력.pos("", True)).Text = util.YEAR4(s전표) & "" & util.PSTR(i순번)
        frm출력.fpS.Cells(xROWC, frm출력.pos("", True)).Text = util.YEAR4(s전표)
        frm출력.fpS.Cells(xROWC, frm출력.pos("", True)).Text = util.drLEFT(util.YEAR4(s전표), 7)

        iWhere = xROWC
        ' In merged mode F출력행채우기 gets the row position i현재행 instead of the grid row.
        If rd건별처리.Checked Then '건별처리의 경우
            iWhere = i현재행
        End If

        ' Each history choice returns before F출력행채우기. F출력행채우기 runs only when the check box is off or the
        ' index is 0 or above 7.
        If ck이력제.Checked AndAlso (cb이력제.SelectedIndex = 1 Or cb이력제.SelectedIndex = 6) Then
            asfb()
            Return
        End If
        If ck이력제.Checked AndAlso cb이력제.SelectedIndex = 7 Then
            asfa()
            Return
        End If
        If ck이력제.Checked AndAlso cb이력제.SelectedIndex = 2 Then
            asey()
            Return
        End If
        If ck이력제.Checked AndAlso cb이력제.SelectedIndex >= 3 AndAlso cb이력제.SelectedIndex <= 5 Then
            asez()
            Return
        End If
        F출력행채우기(iWhere)
        Return

    End Sub
#End Region

End Class
