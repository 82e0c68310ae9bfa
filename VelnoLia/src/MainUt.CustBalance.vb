Imports VelnoLia.ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj
Imports System.Data.OleDb

Partial Module MainUt
    ''' <summary>
    ''' Works out the running balance for account MCODE from the rows up to MDATE. It starts from a
    ''' single opening figure and then adds each row's signed amount. MIN and MOUT are only added
    ''' to, never reset, so callers pass them in at zero. If e6EgGHlmH(14752) is True, the function
    ''' exits and returns the Decimal default of 0.
    ''' </summary>
    Function CUSTJAN_DATE(ByVal oDr As Dr_Web, ByVal MDATE As String, Optional ByVal MNO As Integer = -1, Optional ByVal MCODE As Integer = 0, Optional ByRef MIN As Decimal = 0, Optional ByRef MOUT As Decimal = 0, Optional ByVal is전일잔액 As Boolean = False) As Decimal
        If e6EgGHlmH(14752) = True Then
            Exit Function
        End If

        Dim FS As String
        Dim SQL As String
        Dim DA As OleDbDataAdapter
        Dim DT As DataTable
        Dim I As Integer
        Dim INOUT As Decimal
        Dim result As Decimal

        Dim YY As Integer

        ' For the previous day's balance, MDATE moves back one calendar day and MNO becomes -1.
        ' This drops the voucher-number cut-off, so every row of that earlier day counts.
        If is전일잔액 Then
            MDATE = DTOC(CTOD(YEAR4(MDATE)).AddDays(-1))
            MNO = -1
        End If

        YY = CTOD(YEAR4(MDATE)).Year
        ' A date before the configured start year has no row detail to add. The answer is just the
        ' single value read for the start year and MCODE, or 0 when no row comes back.
        If YY < oDr.svSTARTYEAR Then
            FS = eaFkVdCf4(2814500) & cYY(oDr.svSTARTYEAR) & eaFkVdCf4(2814548) & MCODE
            DA = New OleDbDataAdapter(FS, oDr.ParamConn)
            DT = New DataTable
            DA.Fill(DT)

            If DT.Rows.Count > 0 Then
                result = NullToNum(DT.Rows(0).Item(0))
            End If
            Return result
        Else
            ' The first two characters of MDATE go into the opening-figure query. NullToNum turns
            ' a null first cell into a number before it becomes the base of result.
            FS = eaFkVdCf4(2814576) & drLEFT(MDATE, 2) & eaFkVdCf4(2814624) & MCODE
            DA = New OleDbDataAdapter(FS, oDr.ParamConn)
            DT = New DataTable
            DA.Fill(DT)

            If DT.Rows.Count > 0 Then
                result = NullToNum(DT.Rows(0).Item(0))
            End If
            SQL = eaFkVdCf4(2814652) & drLEFT(MDATE, 2) & eaFkVdCf4(2814754) & MCODE & eaFkVdCf4(2814784)
        End If

        ' The row query is SQL with MCODE and MDATE appended. This is reached only from the Else
        ' branch, because the other branch has already returned.
        FS = SQL & MCODE & eaFkVdCf4(2814810) & MDATE & eaFkVdCf4(2814842)
        DA = New OleDbDataAdapter(FS, oDr.ParamConn)
        DT = New DataTable
        DA.Fill(DT)

        For I = 0 To DT.Rows.Count - 1
            With DT.Rows(I)
                ' With a voucher cut-off, the loop ends at the first row dated on or after MDATE
                ' whose number is above MNO. Every later row is ignored too, so the result is
                ' right only if the query returns rows in date-then-number order.
                If MNO > -1 And .Item(eaFkVdCf4(2814886)) >= MDATE And .Item(eaFkVdCf4(2814900)) > MNO Then
                    Exit For
                End If
                INOUT = 0
                ' One row can match MCODE in both column pairs. In that case the DAECHAF and
                ' DAECHAF2 amounts are summed into a single INOUT.
                If MCODE = .Item(eaFkVdCf4(2814910)) Then
                    INOUT += oDr.DAECHAF(.Item(eaFkVdCf4(2814922)), .Item(eaFkVdCf4(2814934)), .Item(eaFkVdCf4(2814950)), .Item(eaFkVdCf4(2814960)))
                End If
                If MCODE = .Item(eaFkVdCf4(2814970)) Then
                    INOUT += oDr.DAECHAF2(.Item(eaFkVdCf4(2814986)), .Item(eaFkVdCf4(2814998)), .Item(eaFkVdCf4(2815008)))
                End If

                ' Only rows dated exactly MDATE feed the day totals. For example, INOUT values of
                ' 100 and -40 on MDATE give MOUT 100 and MIN 40, and add 60 to result.
                If .Item(eaFkVdCf4(2815018)) = MDATE Then
                    If INOUT > 0 Then
                        MOUT += INOUT
                    Else
                        MIN += INOUT * -1
                    End If
                End If
                result += INOUT
            End With
        Next
        Return result
    End Function

    ''' <summary>
    ''' Does the same as the overload above, but uses the given connection and config instead of a
    ''' Dr_Web instance. It can also join two years of rows when the year a date selects is not
    ''' among the known tables.
    ''' </summary>
    Function CUSTJAN_DATE(ByVal ParamConn As OleDbConnection, ByVal MDATE As String, Optional ByVal MNO As Integer = -1, Optional ByVal MCODE As Integer = 0, Optional ByRef MIN As Decimal = 0, Optional ByRef MOUT As Decimal = 0,
                          Optional ByVal is전일잔액 As Boolean = False) As Decimal
        If e6EgGHlmH(14756) = True Then
            Exit Function
        End If

        Dim FS As String
        Dim SQL As String
        Dim DA As OleDbDataAdapter
        Dim DT As DataTable
        Dim I As Integer
        Dim INOUT As Decimal
        Dim result As Decimal

        Dim YY As Integer
        Dim MFROM As String
        ' MADD1 starts False and is set only below. It decides whether the row query gets
        ' rewritten and combined across two years.
        Dim MADD1 As Boolean

        If is전일잔액 Then
            MDATE = DTOC(CTOD(YEAR4(MDATE)).AddDays(-1))
            MNO = -1
        End If

        YY = CTOD(YEAR4(MDATE)).Year
        If YY < config.svSTARTYEAR Then
            FS = eaFkVdCf4(2815032) & cYY(config.svSTARTYEAR) & eaFkVdCf4(2815080) & MCODE
            DA = New OleDbDataAdapter(FS, ParamConn)
            DT = New DataTable
            DA.Fill(DT)

            If DT.Rows.Count > 0 Then
                result = NullToNum(DT.Rows(0).Item(0))
            End If
            Return result
        Else
            ' SQL briefly holds a name built from the year after config.x가상시계. If it equals the
            ' name built from MDATE, and StrASCAN reports it absent (-1) from config.x전체테이블, the
            ' opening figure is read using the clock's own year.
            YY = config.x가상시계.AddYears(1).Year
            SQL = eaFkVdCf4(2815108) & cYY(YY)
            MFROM = eaFkVdCf4(2815120) & drLEFT(MDATE, 2)
            If StrASCAN(config.x전체테이블, MFROM) = -1 AndAlso SQL = MFROM Then
                MFROM = eaFkVdCf4(2815132) & cYY(config.x가상시계.Year)
                MADD1 = True
            End If
            FS = eaFkVdCf4(2815144) & MFROM & eaFkVdCf4(2815184) & MCODE
            DA = New OleDbDataAdapter(FS, ParamConn)
            DT = New DataTable
            DA.Fill(DT)

            If DT.Rows.Count > 0 Then
                result = NullToNum(DT.Rows(0).Item(0))
            End If
            ' SQL is reassigned here, so the year-comparison value above is not used in the row
            ' query.
            SQL = eaFkVdCf4(2815212) & drLEFT(MDATE, 2) & eaFkVdCf4(2815314) & MCODE & eaFkVdCf4(2815344)
        End If

        FS = SQL & MCODE & eaFkVdCf4(2815370) & MDATE & eaFkVdCf4(2815402)
        If MADD1 Then
            ' When MADD1 is set, STRT first rewrites the row query. UNION_ALL_전표 then combines it
            ' for the clock year and the following year, before the closing piece is appended for
            ' every path.
            FS = STRT(FS, eaFkVdCf4(2815408) & drLEFT(MDATE, 2), eaFkVdCf4(2815416))
            FS = UNION_ALL_전표(config.x가상시계.Year, config.x가상시계.AddYears(1).Year, FS, 1)
        End If
        FS &= eaFkVdCf4(2815428)
        DA = New OleDbDataAdapter(FS, ParamConn)
        DT = New DataTable
        DA.Fill(DT)

        For I = 0 To DT.Rows.Count - 1
            With DT.Rows(I)
                If MNO > -1 And .Item(eaFkVdCf4(2815470)) >= MDATE And .Item(eaFkVdCf4(2815484)) > MNO Then
                    Exit For
                End If
                INOUT = 0
                If MCODE = .Item(eaFkVdCf4(2815494)) Then
                    INOUT += DAECHAF(.Item(eaFkVdCf4(2815506)), .Item(eaFkVdCf4(2815518)), .Item(eaFkVdCf4(2815534)), .Item(eaFkVdCf4(2815544)))
                End If
                If MCODE = .Item(eaFkVdCf4(2815554)) Then
                    INOUT += DAECHAF2(.Item(eaFkVdCf4(2815570)), .Item(eaFkVdCf4(2815582)), .Item(eaFkVdCf4(2815592)))
                End If

                If .Item(eaFkVdCf4(2815602)) = MDATE Then
                    If INOUT > 0 Then
                        MOUT += INOUT
                    Else
                        MIN += INOUT * -1
                    End If
                End If
                result += INOUT
            End With
        Next
        Return result
    End Function

    ''' <summary>
    ''' Maps old voucher kind codes to new ones; any code not listed comes back unchanged. The
    ''' mapping must be applied only once per code, because outputs reuse old inputs. For example,
    ''' 46 gives 32, and 32 in turn would give 28.
    ''' </summary>
    Function NewKind(ByVal temkind As Integer) As Integer
        Select Case temkind
            Case 22
                Return 20
            Case 23
                Return 21
            Case 24
                Return 22
            Case 26
                Return 23
            Case 44
                Return 24
            Case 45
                Return 25
            Case 46
                Return 32
            Case 30
                Return 26
            Case 37
                Return 27
            Case 32
                Return 28
            Case 34
                Return 29
            Case 35
                Return 30
            Case Else
                Return temkind
        End Select
    End Function

    ''' <summary>
    ''' Builds a text label for entry SEL of BIARR; SUBS_1 and SUBS_2 optionally cut out part of it.
    ''' If e6EgGHlmH(14760) is True, it returns Nothing.
    ''' </summary>
    Function BISTR(ByVal SEL As Integer, Optional ByVal SUBS_1 As Integer = 0, Optional ByVal SUBS_2 As Integer = 0, Optional ByVal ORI As String = "") As String
        If e6EgGHlmH(14760) = True Then
            Exit Function
        End If

        Dim TEMP As String

        ' A non-empty ORI returns the raw BIARR entry. In this case SEL's range is not checked and
        ' the label is not reshaped.
        If Not EMPTY(ORI) Then
            TEMP = BIARR(SEL)
        Else
            ' Outside 1 to the array's upper bound, the label is ten spaces. An entry with nothing
            ' from position 5 onward is replaced by four spaces plus STRZERO(SEL, 3).
            If SEL > BIARR.GetUpperBound(0) Or SEL < 1 Then
                TEMP = SPACE(10)
            Else
                TEMP = StrIF(EMPTY(SUBS(BIARR(SEL), 5)), SPACE(4) & STRZERO(SEL, 3), BIARR(SEL))
            End If

            ' Keeps the first four characters and removes one text piece from the remainder.
            ' ASPACE then brings that remainder to 16 characters.
            TEMP = drLEFT(TEMP, 4) & ASPACE(STRT(SUBS(TEMP, 5), eaFkVdCf4(2815616), ""), 16)
        End If

        ' SUBS_2 takes precedence. When it is positive, both bounds go to SUBS; when only SUBS_1
        ' is positive, just the start goes to SUBS; otherwise the whole label is returned.
        If SUBS_2 > 0 Then
            Return SUBS(TEMP, SUBS_1, SUBS_2)
        ElseIf SUBS_1 > 0 Then
            Return SUBS(TEMP, SUBS_1)
        Else
            Return TEMP
        End If
    End Function

    ''' <summary>
    ''' Returns a three-color array for voucher kind pKind, always in the same element order.
    ''' Unlisted kinds get black, white and black. If e6EgGHlmH(14764) is True, it returns Nothing,
    ''' so callers indexing the array must expect that.
    ''' </summary>
    Function xKindColor(ByVal pKind As Integer) As Color()

        If e6EgGHlmH(14764) = True Then Exit Function

        Select Case pKind
            Case 9, 10, 27
                Return New Color() {Color.DarkOrchid, Color.White, Color.DarkOrchid}
            Case 15, 16
                Return New Color() {Color.Goldenrod, Color.White, Color.Goldenrod}
            Case 14
                Return New Color() {ColorTranslator.FromHtml(eaFkVdCf4(2815766)), Color.White, ColorTranslator.FromHtml(eaFkVdCf4(2815784))}
            Case 21
                Return New Color() {ColorTranslator.FromHtml(eaFkVdCf4(2815802)), Color.White, ColorTranslator.FromHtml(eaFkVdCf4(2815820))}
            Case 13
                Return New Color() {ColorTranslator.FromHtml(eaFkVdCf4(2815838)), Color.White, ColorTranslator.FromHtml(eaFkVdCf4(2815856))}
            Case 20, 26
                Return New Color() {Color.Magenta, Color.White, Color.Magenta}
            Case 1
                ' These kinds build their first color from three text parts parsed as base-16
                ' numbers. They use black as the middle color, unlike the named-color cases above,
                ' which use white.
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815622), 16), Convert.ToInt16(eaFkVdCf4(2815630), 16), Convert.ToInt16(eaFkVdCf4(2815638), 16)), Color.Black, Color.Red}
            Case 6, 12, 30, 31
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815646), 16), Convert.ToInt16(eaFkVdCf4(2815654), 16), Convert.ToInt16(eaFkVdCf4(2815662), 16)), Color.Black, Color.Red}
            Case 2
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815670), 16), Convert.ToInt16(eaFkVdCf4(2815678), 16), Convert.ToInt16(eaFkVdCf4(2815686), 16)), Color.Black, Color.Blue}
            Case 5, 11, 28, 29
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815694), 16), Convert.ToInt16(eaFkVdCf4(2815702), 16), Convert.ToInt16(eaFkVdCf4(2815710), 16)), Color.Black, Color.Blue}
            Case 3, 17, 19, 22
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815718), 16), Convert.ToInt16(eaFkVdCf4(2815726), 16), Convert.ToInt16(eaFkVdCf4(2815734), 16)), Color.Black, Color.OrangeRed}
            Case 4, 18, 23
                Return New Color() {Color.FromArgb(Convert.ToInt16(eaFkVdCf4(2815742), 16), Convert.ToInt16(eaFkVdCf4(2815750), 16), Convert.ToInt16(eaFkVdCf4(2815758), 16)), Color.Black, Color.DodgerBlue}
            Case 7, 8
                Return New Color() {Color.Tomato, Color.White, Color.Tomato}
            Case Else
                Return New Color() {Color.Black, Color.White, Color.Black}
        End Select
    End Function
End Module
