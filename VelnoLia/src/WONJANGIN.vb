Imports System
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class WONJANG
    Inherits System.Windows.Forms.Form

    Private arvw As Integer
    Private arvx As Integer
    Private arwa As Integer
    Private arwb As Integer
    Private arwd As Integer
    Private arwf As Decimal
    Private arwg As Decimal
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
    Private asay As Integer
    ''' <summary>
    ''' asbf, asbm and asbt are running totals. Every row adds asdj to all three and nothing here
    ''' resets them, so they keep growing across rows.
    ''' </summary>
    Private asbf As Decimal
    Private asbm As Decimal
    Private asbt As Decimal
    Private asbu As String
    Private asbz As Integer
    Private ascf As CDatePrice
    ''' <summary>
    ''' asdg to asdt are the figures of the line being printed. Most are set again on every call,
    ''' but asdl and asdm are only ever set to 7 here and otherwise keep their earlier values.
    ''' </summary>
    Private asdg As Decimal
    Private asdi As Decimal
    Private asdj As Decimal
    Private asdk As Decimal
    Private asdl As Decimal
    Private asdm As Decimal
    Private asdn As Decimal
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
    Private aseb As String
    Private asec As String
    Private ased As String
    Private asee As String
    Private asef As String
    Private aseg As String

#Region "--------원 장 입 력-----------"

    ''' <summary>
    ''' Fills one print line for the row at asbz. It first searches earlier years for history text,
    ''' then sets amounts and remark text according to the kind code arvz, writes the year columns
    ''' at grid row xROWC, and finally hands the row either to a history routine or to F출력행채우기. In
    ''' merged mode it can move asbz forward over several rows.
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
        X1 = util.HSCAN(ascl.spFIELD, "REQQT2") > -1
        X2 = util.HSCAN(ascl.spFIELD, "REQQT4") > -1
        X3 = util.HSCAN(ascl.spFIELD, "REQQT5") > -1

        If X3 And util.ASCAN(New Integer() {1, 2, 3, 4, 14}, arvz) > -1 And rd개별처리.Checked Then
            sINQYY = CStr(arwu(asbz))
            nREQSQ = CInt(arxe(asbz))
            nINQNO = CInt(arxb(asbz))
            nSRSQ2 = CInt(arxa(asbz))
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

        ' asdj from this call is added to the three running totals for the row. The merge loop
        ' below calls F원가마진계산 again for each row it takes in.
        F원가마진계산(ascf, arvo, arvx, arvz, arvw, arwe, arwg, arwh, arwk, asdn, asdj, asdk, False)
        asbt += asdj
        asbm += asdj
        asbf += asdj

        ' arwa above zero uses the stored text from aryv. If that is empty, it builds a
        ' price-change note, for example arwa 1200 gives " 단가변경 : 1200원", except for kinds 10, 15
        ' and 7.
        If arwa > 0 Then
            asdx = CStr(aryv(asbz))
            If util.EMPTY(asdx) And arvz <> 10 And arvz <> 15 And arvz <> 7 Then
                asdx = " 단가변경 : " & CStr(arwa) & "원"
            End If
        Else
            asdx = ""
        End If

        ' arvw above zero takes three stored texts, and an empty asdz falls back to the same kind
        ' of note built from arvw.
        If arvw > 0 Then
            asdy = CStr(arxo(asbz))
            asdz = CStr(arxm(asbz))
            asea = CStr(arxn(asbz))
            If util.EMPTY(asdz) Then
                asdz = " 단가변경 : " & CStr(arvw) & "원"
            End If
        Else
            asdy = ""
            asdz = ""
            asea = ""
        End If

        If arvz = 99 Or arvz = 98 Then
            asdu = arvt.Trim() + "" + arxw(asbz)
        Else
            asdu = arvt
        End If

        ' arwd above zero uses the text from aryw and falls back to DBUtil.SaRead when that is
        ' empty.
        If arwd > 0 Then
            aseb = CStr(aryw(asbz))
            If util.EMPTY(aseb) Then
                aseb = CStr(DBUtil.SaRead("", arwd, False))
            End If
        Else
            aseb = ""
        End If

        ' These are the default line figures. asdp is the absolute amount and asdr is the amount
        ' plus arwi, so arwh -500 and arwi 50 give asdo -500, asdp 500 and asdr -450.
        asdg = arwe
        asdh = arwf
        asdi = arwg
        asdo = arwh
        asdp = util.ABS(arwh)
        asdq = arwi
        asdr = arwh + arwi

        ' Both values are a per-row list entry times the quantity, so an entry of 300 and arwe 4
        ' give 1200.
        asds = asac(asbz) * arwe
        asdt = arzw(asbz) * arwe

        asdv = util.StrIF(arvx > 0, util.drSTR(arvx, 7), "")

        ' For kinds 5, 6 and 9 the quantity and arwg columns are zeroed before F합계누적.
        If arvz = 5 Or arvz = 6 Or arvz = 9 Then
            asdg = 0
            asdi = 0
            F합계누적()
        ElseIf arvz = 7 Or arvz = 8 Or asay = -4 Then

            If arvz = 7 Or arvz = 8 Then
                '계약변경인 경우
                asdz = MainUt.BISTR(CInt(arwe), 5, 0, "")
            ElseIf ILUTIL.is경비계정(CInt(arwe)) Then
                asdz = MainUt.GURSTR_Full(CInt(arwe))
                asdx = asdx & "" & util.TRIM(CStr(arzc(asbz))) & ""
                asdq = 0
                asdr = arwh
            ElseIf ILUTIL.is경비계정(CInt(arwg)) Then
                asdz = MainUt.GURSTR_Full(CInt(arwg))
                asdx = asdx & "" & util.TRIM(CStr(arzc(asbz))) & ""
                asdq = 0

                ' Kinds 12 and 30 print the amount with its sign reversed.
                If arvz = 12 Or arvz = 30 Then
                    asdo = arwh * -1
                    asdr = arwh * -1
                Else
                    asdo = arwh
                    asdr = arwh
                End If

            ElseIf (arvz = 11 Or arvz = 12) And arwi <> 0 Then
                ' asea keeps both arwh+arwi and arwh before arwh is replaced by arwi. These fields
                ' stay changed after the method ends, so arwh 1000 and arwi 200 give asea from
                ' 1200 and 1000, then arwh 200 and arwi 0, and asdo and asdr 200.
                asdz = MainUt.BISTR(23, 5, 0, "")
                asdx = util.TRIM(CStr(arzc(asbz))) & "" & asdx & ""
                asea = util.TRG(arwh + arwi, config.xxPICGUM, "").Trim() & "" & util.TRG(arwh, config.xxPICGUM, "").Trim() & ""
                arwh = arwi
                arwi = 0
                asdo = arwh
                asdq = 0
                asdr = arwh + arwi

            Else
                asdz = ""
            End If

            ' Every branch of this group zeroes the quantity and arwg columns and then calls F합계누적.
            asdg = 0
            asdi = 0
            F합계누적()
        Else
            If util.ASCAN(New Integer() {11, 12, 28, 31}, arvz) > -1 Then
                asdz = "" & util.TRIM(CStr(arzc(asbz))) & ""
                asdg = 0
                asdi = 0
                F합계누적()
            ElseIf util.ASCAN(New Integer() {29}, arvz) > -1 Then
                asdg = 0
                asdi = 0
                ' arwe is used as an index into config.GURARR only from 1 up to its last index;
                ' otherwise the raw number is printed.
                If arwe <= 0 Or arwe >= config.GURARR.Length Then
                    asdz = "" & util.PSTR(arwe) & ""
                Else
                    asdz = "" & util.STRT(util.SUBS(config.GURARR(CInt(arwe)), 6, 16), "", "") & ""
                End If
                F합계누적()
            ElseIf util.ASCAN(New Integer() {30}, arvz) > -1 Then
                asdg = 0
                asdi = 0
                If arwg <= 0 Or arwg >= config.GURARR.Length Then
                    asdz = "" & util.PSTR(arwg) & ""
                Else
                    asdz = "" & util.STRT(util.SUBS(config.GURARR(CInt(arwg)), 6, 16), "", "") & ""
                End If
                F합계누적()
            Else
                If util.HSCAN(ascl.spFIELD, "REQQT2") > -1 Then
                    asdl = 7
                End If
                If util.HSCAN(ascl.spFIELD, "REQQT3") > -1 Then
                    asdm = 7
                End If
                ' asdw is set only when the query returns a row, so with no match it keeps its
                ' previous value.
                If util.HSCAN(ascl.spFIELD, "REQQT4") > -1 Then
                    sCMD.CommandText = _
                      "select REQQT4 from " & util.YEAR4(arvo) & " where " + _
                      "  ARV11=" & CStr(arvz) & _
                      " and ARV12=" & CStr(arwa) & _
                      " and ARV13=" & CStr(arvx)
                    rdr = sCMD.ExecuteReader()
                    If rdr.Read() Then
                        asdw = util.NullToStr(rdr("REQQT4"))
                    End If
                    rdr.Close()
                End If

                ' Merged mode adds up consecutive rows while arvo, arvz, arvx, arwa and arwb stay
                ' the same, and prints them as one line.
                If rd건별처리.Checked Then   '건별처리
                    '건별처리인 경우, 조건이 같으면 다 읽어서 한줄에 처리한다.

                    asbu = arvo
                    nArvx0 = arvx
                    nArvz0 = arvz
                    nArwa0 = arwa
                    nArwb0 = arwb
                    nCnt = 0
                    asdg = 0
                    asdo = 0
                    asdp = 0
                    asdq = 0
                    asdr = 0
                    asds = 0
                    asdt = 0

                    Do While arvo = asbu
                        iCtl = asbz
                        nCnt = nCnt + 1
                        ' The change header is built from the first merged row only.
                        If nCnt = 1 Then
                            If arzc(asbz).Trim() <> "" Then
                                asdz = "건변경 " & util.STRZERO(nArvx0, 3) & "" & arzc(asbz).Trim() & "" & util.TRIM(CStr(arxm(asbz))) & "" & util.TRA(arwg, config.xxPICPR, "", -1, -1).Trim() & "" & util.TRA(arwe, config.xxPICEA, "", -1, -1).Trim()
                            Else
                                asdz = "건변경 " & util.STRZERO(nArvx0, 3) & "" & util.TRIM(CStr(arxm(asbz))) & "" & util.TRA(arwg, config.xxPICPR, "", -1, -1).Trim() & "" & util.TRA(arwe, config.xxPICEA, "", -1, -1).Trim()
                            End If
                        End If

                        ' The quantity is added unless the 여비 setting is non-zero and arvw is in
                        ' config.x특수목적_비품목코드.
                        If util.cfg숫자("Account", "여비", "") = 0 Or Array.IndexOf(config.x특수목적_비품목코드, arvw) = -1 Then
                            asdg = asdg + arwe
                        End If

                        asdo = asdo + arwh
                        asdp = asdp + util.ABS(arwh)
                        asdq = asdq + arwi
                        ' Kinds 17 to 19 subtract arwi from the amount instead of adding it.
                        If arvz = 17 Or arvz = 18 Or arvz = 19 Then
                            asdr = asdr + (arwh - arwi)
                        Else
                            asdr = asdr + (arwh + arwi)
                        End If

                        asds = asds + asac(asbz) * arwe
                        asdt = asdt + arzw(asbz) * arwe

                        F원가마진계산(ascf, arvo, arvx, arvz, arvw, arwe, arwg, arwh, arwk, asdn, asdj, asdk, False)
                        nSumReqAmt = nSumReqAmt + asdj
                        If nCnt > 1 Then
                            asbt = asbt + asdj
                            asbm = asbm + asdj
                            asbf = asbf + asdj
                        End If
                        F합계누적()
                        ' When the next row is past the end or any key differs, asbz goes back to
                        ' the last row merged and that row is reloaded, so asbz is left on the
                        ' last row that was consumed.
                        asbz = asbz + 1
                        If asbz > arwu.Count - 1 Then
                            asbz = iCtl
                            F현재행읽기(asbz)
                            Exit Do
                        End If
                        F현재행읽기(asbz)
                        If arvo <> asbu Or nArvz0 <> arvz Or _
                            nArvx0 <> arvx Or nArwa0 <> arwa Or nArwb0 <> arwb Then
                            asbz = iCtl
                            F현재행읽기(asbz)
                            Exit Do
                        End If
                    Loop

                    ' asdj becomes the merged sum and asdk its percentage of the absolute total,
                    ' so 50 of 1000 gives 5; a zero total gives 0 and avoids dividing by zero.
                    asdj = nSumReqAmt
                    If asdp = 0 Then
                        asdk = 0
                    Else
                        asdk = asdj / asdp * 100
                    End If

                    ' Three merged rows, for example, append "2건 합산".
                    If nCnt > 1 Then
                        asdz = asdz & "" & util.PSTR(nCnt - 1) & "건 합산"
                    End If

                Else
                    ' For kinds 17 to 19 the rate is arwi as a percentage of arwh (0 when arwh is
                    ' 0), and the printed amount is arwh less arwi, so 2000 and 100 give 5 and
                    ' 1900.
                    If arvz = 17 Or arvz = 18 Or arvz = 19 Then
                        If arwb > 0 Then
                            asdu = "" & util.TRIM(CStr(arzc(asbz))) & "" & arvt
                        End If
                        If arwh = 0 Then
                            nRate = 0
                        Else
                            nRate = arwi / arwh * 100
                        End If
                        asdr = arwh - arwi
                        asec = util.TRA(nRate, "", "", -1, -1)
                    ElseIf arvz = 20 Or arvz = 22 Or arvz = 23 Or arvz = 26 Then
                        asdu = "" & util.TRIM(CStr(arzc(asbz))) & "" & arvt
                    End If
                    F합계누적()
                End If
            End If
        End If

        ' The year text of arvo goes into four columns of grid row xROWC, and the fourth column
        ' keeps only its first 7 characters.
        ascl.fpS.Cells(xROWC, ascl.pos("", True)).Text = util.YEAR4(arvo)
        ascl.fpS.Cells(xROWC, ascl.pos("", True)).Text = util.YEAR4(arvo) & "" & util.PSTR(arvx)
        ascl.fpS.Cells(xROWC, ascl.pos("", True)).Text = util.YEAR4(arvo)
        ascl.fpS.Cells(xROWC, ascl.pos("", True)).Text = util.drLEFT(util.YEAR4(arvo), 7)

        iWhere = xROWC
        ' In merged mode F출력행채우기 gets the row position asbz instead of the grid row.
        If rd건별처리.Checked Then '건별처리의 경우
            iWhere = asbz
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
