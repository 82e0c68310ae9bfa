' Holds one login's state (connections, user identity, company details and many numeric switches)
' and supplies helpers that read it. Settings come through a Dr_ini_Web object that cfg and
' cfgRead create from iniPath on first use; cfgRead tries a user-specific row, then a general row,
' then the ini file, and cfg숫자 turns that text into a number. DAECHAF, DAECHAF2 and F재고가감 map a
' transaction kind code to signed amounts, steered by svFJIJAN, svHAJO_JAN and svBANIB. TRA, TRG,
' GUMPIC, JI_UP and Ea2Box render numbers through picture strings, changed by cfgTRA_SPACE and
' svGUMSOSU. GURARR and BIARR are 1-based lookup arrays read by the GURSTR functions and BISTR,
' and Session안드로이드 copies login state into the web session and cookies.
Imports VelnoLia.util
Imports VelnoLia.config
Imports VelnoLia.FEncry

Public Class Dr

    '일반
    Public DayStart As String
    Public DayLimit As String
    Public KEYLIMIT As String
    Public ConnStr As String
    Public Conn As System.Data.OleDb.OleDbConnection
    Public ParamConn As System.Data.OleDb.OleDbConnection
    Public SMARTConn As System.Data.OleDb.OleDbConnection
    Public xWEBID As String
    Public xID As String '//로그인ID
    Public xPASSWORD As String 'ASP PASSWORD 
    Public xCPU As String
    Public iniPath As String
    Public permit1 As String
    Public profile As String
    ''' <summary>
    ''' Set by Session안드로이드 from characters 1 to 5 of profile; x사원고정 comes from characters 6 to 10.
    ''' </summary>
    Public x지점고정 As Integer
    Public x사원고정 As Integer
    Public x복수공급자고정 As Integer
    Public xPassLevel As String
    Public xWEB_Users As Integer
    Public xJIGWON As String
    Public xJIGWON명 As String
    ''' <summary>
    ''' Created lazily by cfg and cfgRead from iniPath, so iniPath must be set before the first
    ''' settings call.
    ''' </summary>
    Public ini As Dr_ini_Web
    Public cfgFWORK As Integer
    ''' <summary>
    ''' GURARR is read with indices 1 to its upper bound by the GURSTR functions; element 0 is never
    ''' returned by them.
    ''' </summary>
    Public GURARR(), BIARR(), GURARR코드정렬() As String '///GURARR 를 복사하기있소 함부로 건들지 마시오
    Public GURARR인덱스정렬() As Integer
    Public xVIP As Integer
    Public xGEJONG As Boolean
    Public MAINWORK As String '--> 등급 원장 값
    Public svSTARTYEAR As Integer
    Public svCOMPANY, svCOMPMAN, svCOMPUP, svCOMPJONG, svCOMPTEL, svCOMPFAX, svCOMPNO As String
    Public SV부서, SV담당 As String
    Public svCOMPCELL As String
    Public svCOMPJUSO As String
    Public svCOMPZIP As String
    Public svCOMPJUSO2 As String
    Public svCOMPB4 As String
    Public svCOMPB5 As String
    Public svCOMPB1 As String
    Public svCOMPB2 As String
    Public svTODAY As String
    Public svFJIJOM As Integer
    Public svFJEJO As Integer
    Public svFACC As Integer
    Public svFACC2 As Integer
    Public svFGANEE As Integer
    Public svFWONGA2 As Integer
    ''' <summary>
    ''' PANVAT adds its second amount only when this is 2.
    ''' </summary>
    Public svFPANVAT As Integer
    Public svFBANOL As Integer
    Public svFBANOL2 As Integer
    Public svFBANOL3 As Integer
    Public svFS_BALJU As Integer
    ''' <summary>
    ''' DAECHAF and DAECHAF2 pick their kind 17, 18, 19 and 26 results by whether this is 2 or at
    ''' most 1.
    ''' </summary>
    Public svFJIJAN As Integer
    Public svFJEGO As Integer
    Public svFJEGOGUM As Integer
    Public svJUNNO As Integer
    Public svFWONGA As Integer
    Public svILHIS As Integer
    Public svMISU_MAX As Integer
    Public svMAC_PERMIT As Integer
    Public svRCOMP As Integer
    Public svRCOMPxx() As String
    Public xl복수공급자 As ArrayList
    Public svCH_GURKIND As Integer
    Public svBANIB As Integer
    Public svHAJO_JAN As Integer
    Public svPIC_EA_PR As String
    Public svFBUGA As Decimal
    ''' <summary>
    ''' Nonzero makes GUMPIC and TRG shift the picture string before formatting; zero leaves
    ''' pictures unchanged.
    ''' </summary>
    Public svGUMSOSU As Integer
    ''' <summary>
    ''' TRA overwrites this with 2 each time it reaches its digit loop.
    ''' </summary>
    Public cfgTRA_ZERO As Integer
    ''' <summary>
    ''' Value 1 makes TRA render zero as a right-aligned literal, value 2 as blanks the width of the
    ''' picture.
    ''' </summary>
    Public cfgTRA_SPACE As Integer
    Public OUTARR() As Integer
    Public OUTARR2() As Integer
    Public xxJIEA As Integer
    ''' <summary>
    ''' Must be kept sorted, because is사용환경항목 looks items up with BinarySearch.
    ''' </summary>
    Public x개별환경리스트 As ArrayList
    Public a단가처리법() As String
    Public svSP_EDATE As String
    Public cfgFPART As String
    Public cfgFSaName As String
    Public cfgFPHANG1 As String
    Public cfgFPHANG2 As String
    Public cfgFPHANG3 As String
    Public xxPICEA As String
    Public xxPICPR As String
    Public xxPICGUM As String
    Public xxPICVAT As String
    Public xxPIC부품 As String
    Public xxPIC박스 As String
    Public 복수공급자 As Integer
    Public cfgFPIC_EA_PR As Integer
    Public svILGE_IG As Integer
    Public svIG_OUTB As Integer
    Public cfgFIG_OUTAB As Integer
    Public svBANIB_SUN As Integer
    Public svFPILGE_IG As Integer
    Public svMINUSGUM As Integer
    Public svJEJO_IB As Integer
    Public cfgEA_RECENTM As Integer
    Public cfgEA_SEARCHM As Integer
    Public cfgFJUNINP16 As Integer
    Public cfg영업고정코드 As Integer
    Public cfgFITEMCODE As Integer
    Public cfgFGURCODE As Integer
    Public cfgFSACODE As Integer
    Public cfgFMEMCODE As Integer
    Public cfgFJUNINP16A As Integer
    Public cfgFJUNLASTIB As Integer
    Public cfgFVATREAD As Integer
    Public cfgPRICE_YEAR As Integer
    Public cfgFJUNINP10 As Integer
    Public cfgFJUNINP2 As Integer
    Public cfgFCODE_HALI As Integer
    Public cfgFCODE_SUB As Integer
    Public cfgFCOD_SUB10 As Integer
    Public cfgFCOD_SUB14 As Integer
    Public cfgFCODE_HALPER As Integer
    Public cfgFJUNINP4 As Integer
    Public cfgFPR_CV As Integer
    Public cfgPRIC_MT_JI As Integer
    Public cfgFJUNINP5 As Integer
    Public cfgFJUNINP17 As Integer
    Public cfgFJUN_GUM As Integer
    Public cfgFJUNINP11 As Integer
    Public cfgFCODE_JUNN As Integer
    Public cfgFCODE_JUN2 As Integer
    Public cfg지점고정코드 As Integer
    Public cfgFJUN_VAT As Integer
    Public cfgFJUNINP18 As Integer
    Public cfgITEM_JIIN As Integer

    Public Function SaName(Optional ByVal cRETURN As String = "사원") As String
        ' A blank cfgFSaName falls back to a fixed literal; otherwise the configured label is
        ' returned trimmed.
        If EMPTY(cfgFSaName) Then Return CODEBLOCK_59
        Return TRIM(cfgFSaName)
    End Function

    Public Function cfg(ByVal cField As String, ByVal cWrite As String) As String
        ' Keys are cut to 10 characters, matching the truncation in cfgRead and cfg숫자 so written
        ' and read keys agree.
        cField = drLEFT(cField, 10)
        If ini Is Nothing Then ini = New Dr_ini_Web(iniPath)
        ' A value containing a given substring raises a critical message titled with the key, and
        ' that substring is stripped before writing; the returned text is what was actually
        ' stored.
        If drAT(CODEBLOCK_60, cWrite, False) > 0 Then
            MsgBox(CODEBLOCK_61 & cWrite, MsgBoxStyle.Critical, cField)
            cWrite = STRT(cWrite, CODEBLOCK_62, "")
        End If
        ' Keys are stored upper-cased in a fixed section, the same section and casing cfgRead
        ' falls back to.
        ini.WriteDS(CODEBLOCK_63, cField.ToUpper, cWrite)
        Return cWrite
    End Function

    Public Function is사용환경항목(ByVal cField As String) As Boolean
        ' BinarySearch returns a negative number when absent, so any index of zero or above means
        ' the item is listed.
        If x개별환경리스트.BinarySearch(cField) > -1 Then Return True
        Return False
    End Function

    Public Function cfgRead(ByVal cField As String, Optional ByVal cWriteDefault As String = "", Optional ByVal cID As String = "") As String
        ' A blank key returns an empty string before the ini object is created.
        If cField.Trim = "" Then Return ""
        If ini Is Nothing Then ini = New Dr_ini_Web(iniPath)
        cField = drLEFT(cField, 10)
        ' One special ID forces a lookup with no user part; an empty ID means the logged-in user
        ' xID.
        If cID = CODEBLOCK_64 Then
            cID = ""
        ElseIf cID = "" Then
            cID = xID
        End If
        ' With rows loaded, the sorted view is searched first for key plus separator plus user ID,
        ' then for the bare key, so a user setting overrides the general one.
        If ini.dt.Rows.Count > 0 Then
            Dim pos As Integer = -1
            If cID <> "" Then
                pos = ini.dt.DefaultView.Find(cField & CODEBLOCK_65 & cID) '검색 하고자 하는 값은 Detail 바인딩된 DataView와 같은 순서로 정렬 되어야한다.
            End If
            If pos = -1 Then pos = ini.dt.DefaultView.Find(cField)
            ' A matched row returns its readVal column, converted by NullToStr.
            If pos > -1 Then Return NullToStr(ini.dt.DefaultView(pos)("readVal"))
            ' No matching row falls back to the ini file, which returns cWriteDefault when the key
            ' is missing there too.
            Return ini.Read(CODEBLOCK_66, cField.ToUpper, cWriteDefault)
        Else
            Return ini.Read(CODEBLOCK_67, cField.ToUpper, cWriteDefault)
        End If
    End Function

    Public Function cfg숫자(ByVal cField As String, Optional ByVal cWriteDefault As String = "0", Optional ByVal cID As String = "") As Decimal
        ' A blank key yields 0; an empty ID becomes xID before delegating, and the text is parsed
        ' with drVAL.
        If cField.Trim = "" Then Return 0
        If cID = "" Then cID = xID
        cField = drLEFT(cField, 10)
        Dim mWORK = cfgRead(cField, cWriteDefault, cID).Trim
        Return drVAL(mWORK, True)
    End Function

    Public Function TimeStamp()
        ' Builds the date and time text and the user ID, each passed through ASPACE with width 20.
        Return ASPACE(DTOC(Now, False, 0) & CODEBLOCK_68 & Format(Now, CODEBLOCK_69), 20) & ASPACE(xID, 20)
    End Function

    ''' <summary>
    ''' Tells whether p체크업종 is in the group of business types tied to cfgFWORK. Type 2 always
    ''' belongs once cfgFWORK is at least 2. Example: cfgFWORK 55 gives {2, 55, 44, 47, 49, 54}, so
    ''' 47 returns True and 46 False.
    ''' </summary>
    Public Function F특수업종(ByVal p체크업종 As Integer) As Boolean
        Dim ar As New ArrayList
        Dim m1 As Integer = cfgFWORK
        ' Below 2 there is no group; xVIP is also cleared to 0 on this path.
        If m1 < 2 Then xVIP = 0 : Return False
        ar.Add(2)
        Select Case cfgFWORK
            Case 46
                ar.Add(46) : ar.Add(49)
            Case 53
                ar.Add(53) : ar.Add(49)
            Case 55
                ar.Add(55) : ar.Add(44) : ar.Add(47) : ar.Add(49) : ar.Add(54)
            Case 59
                ar.Add(59) : ar.Add(7)
            Case 24, 29
                ar.Add(24) : ar.Add(29)
            Case 44
                ar.Add(44) : ar.Add(46) : ar.Add(47) : ar.Add(49) : ar.Add(54)
            ' Types without a listed group match only 2 and themselves.
            Case Else
                ar.Add(cfgFWORK)
        End Select
        If ar.IndexOf(p체크업종) > -1 Then Return True
        Return False
    End Function

    Public Function VIP유료(Optional ByVal is안내 As Boolean = False) As Boolean
        ' Returns True for any argument.
        Return True
    End Function

    Public Function PANVAT(ByVal A As Decimal, ByVal B As Decimal) As Decimal
        ' Example: A 1000 and B 100 give 1100 when svFPANVAT is 2, and 1000 for any other value.
        If svFPANVAT = 2 Then Return A + B
        Return A
    End Function

    ''' <summary>
    ''' Returns a transaction's signed effect on a balance from its kind code, amount and VAT. Kinds
    ''' not handled give 0; kinds 24 and 16/20 count only under cfgFWORK 31 or svHAJO_JAN 1.
    ''' </summary>
    Public Function DAECHAF(ByVal MKIND As Integer, ByVal MDAECHE As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal

        Dim MREAL As Decimal = 0
        Select Case MKIND
            Case 3  '// ** 매출
                MREAL = MGUM + MVAT
            Case 4, 5, 8, 11, 30  '// ** 매입
                MREAL = -(MGUM + MVAT)
            Case 31
                MREAL = -MGUM
            Case 6, 9, 12, 28, 29  '// ** 사용
                MREAL = MGUM
            Case 24
                If cfgFWORK = 31 Then MREAL = MGUM + MVAT
            Case 16, 20
                If svHAJO_JAN = 1 Then
                    MREAL = -(MGUM + MVAT)
                End If
        End Select
        ' These run after the Select and set the result for kinds absent from it. Example: kind
        ' 17, MGUM 5000, MVAT 500 gives 4500 when svFJIJAN is 2 and 0 otherwise; kind 19 gives
        ' 4500 only when svFJIJAN is at most 1.
        If (MKIND = 17) And (svFJIJAN = 2) Then
            MREAL = MGUM - MVAT
        ElseIf (MKIND = 18 Or MKIND = 26) And (svFJIJAN = 2) Then
            MREAL = -(MGUM - MVAT)
        ElseIf MKIND = 19 And svFJIJAN <= 1 Then
            MREAL = MGUM - MVAT
        End If
        Return MREAL

    End Function

    ''' <summary>
    ''' Narrower mapping on the same pattern. Example: kind 12 with 1000 and 100 gives -1100; kind
    ''' 26 counts only when svFJIJAN is 2, and other kinds give 0.
    ''' </summary>
    Public Function DAECHAF2(ByVal MKIND As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal
        Dim MREAL As Decimal = 0
        Select Case MKIND
            Case 11    '// 마출
                MREAL = MGUM
            Case 12    '// 마입
                MREAL = -(MGUM + MVAT)
            Case 22    '// 위탁매출
                MREAL = MGUM + MVAT
            Case 23    '// 위탁매입
                MREAL = -(MGUM + MVAT)
            Case 28    '// 바구니
                MREAL = -MGUM
            Case 31    '// 기증
                MREAL = MGUM
        End Select
        If (MKIND = 26) And (svFJIJAN = 2) Then
            MREAL = MGUM - MVAT
        End If
        Return MREAL
    End Function

    Public Function isCHA(ByVal i As Integer) As Boolean
        ' And binds tighter than Or, so this reads as (one of three prefixes And field differs) Or
        ' (fourth prefix And field equals). i must be a valid GURARR index, since GURARR(i) is
        ' read directly before GURSTR_Int_Str's range check.
        If (SUBS(GURARR(i), 1, 1) = CODEBLOCK_74 Or SUBS(GURARR(i), 1, 1) = CODEBLOCK_75 Or SUBS(GURARR(i), 1, 4) = CODEBLOCK_76) _
        And GURSTR_Int_Str(i, 1, CODEBLOCK_77) <> CODEBLOCK_78 _
        Or SUBS(GURARR(i), 1, 1) = CODEBLOCK_79 And GURSTR_Int_Str(i, 1, CODEBLOCK_80) = CODEBLOCK_81 Then Return True
        Return False
    End Function

    Public Sub F재고가감(ByVal kind As Integer, ByVal ea As Decimal, ByRef MJEGO As Decimal, ByRef MJEGOJ As Decimal, ByRef MJEGOJ2 As Decimal)
        ' All three outputs start at zero, so kinds not listed below change no counter.
        MJEGO = 0 : MJEGOJ = 0 : MJEGOJ2 = 0
        If kind = 1 Or kind = 3 Then
            ' With svBANIB 1, a negative quantity on kinds 1 and 3 leaves stock untouched.
            If ea < 0 AndAlso svBANIB = 1 Then Exit Sub
            MJEGO = -ea
        ElseIf kind = 99 Then
            MJEGO = -ea
        ElseIf kind = 2 Or kind = 4 Or kind = 10 Or kind = 15 Or kind = 16 Then
            MJEGO = ea
        ElseIf kind = 17 Then
            ' Kinds 17, 18 and 26 move one quantity between two counters. Example: kind 17 with ea
            ' 5 gives MJEGO -5 and MJEGOJ +5.
            MJEGO = -ea : MJEGOJ = ea
        ElseIf kind = 18 Then
            MJEGO = ea : MJEGOJ = -ea
        ElseIf kind = 20 Then
            MJEGOJ2 = ea
        ElseIf kind = 19 Or kind = 22 Or kind = 98 Then
            MJEGOJ = -ea
        ElseIf kind = 23 Or kind = 27 Then
            MJEGOJ = ea
        ElseIf kind = 26 Then
            MJEGOJ = -ea : MJEGOJ2 = ea
        End If
    End Sub

    Public Function f숫자소트변환(ByVal TEM As Decimal, ByVal c포맷 As String)
        ' Formats through TRA when the numeric setting is positive or the format holds a given
        ' substring. Otherwise the Decimal is returned unformatted, so callers may get either a
        ' string or a number.
        If cfg숫자(CODEBLOCK_85, CODEBLOCK_86, "") > 0 OrElse drAT(CODEBLOCK_87, c포맷, False) > 0 Then '에스컬 레이션
            Return TRA(TEM, c포맷, CODEBLOCK_88)
        End If
        Return TEM
    End Function

    Public Function GURSTR(ByVal SEL As Integer) As String
        ' Index 0 and indices past the upper bound return an empty string instead of throwing.
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""

        Dim TEM As String = GURARR(SEL)
        ' Two substrings are removed and trailing blanks trimmed, leaving the display text of the
        ' entry.
        TEM = STRT(TEM, CODEBLOCK_89, "")
        TEM = STRT(TEM, CODEBLOCK_90, "").TrimEnd
        Return TEM

    End Function

    Public Function GURSTR_Int_Str(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As String) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""
        ' One special SUBS_2 value returns the last SUBS_1 characters; any other reads from
        ' position SUBS_1 for up to 1000 characters.
        If SUBS_2 = CODEBLOCK_91 Then
            Return Right(GURARR(SEL), SUBS_1)
        Else
            Return prtSUBS(GURARR(SEL), SUBS_1, 1000)
        End If
    End Function

    Public Function GURSTR_Int2(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As Integer) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""
        Return prtSUBS(GURARR(SEL), SUBS_1, SUBS_2)
    End Function

    Public Function BISTR(ByVal SEL As Integer, Optional ByVal SUBS_1 As Integer = 0, Optional ByVal SUBS_2 As Integer = 0, Optional ByVal ORI As String = "") As String
        Dim TEM As String
        ' A nonblank ORI returns the raw entry with no range check or normalisation.
        If Not EMPTY(ORI) Then
            TEM = BIARR(SEL)
        Else
            If SEL > BIARR.GetUpperBound(0) Or SEL < 1 Then
                ' Out-of-range indices yield ten blanks rather than throwing.
                TEM = SPACE(10)
            Else
                ' An entry blank after its fourth character is replaced by four blanks and the
                ' zero-padded index, e.g. SEL 7 gives four blanks then 007.
                TEM = StrIF(EMPTY(SUBS(BIARR(SEL), 5, 10000000)), SPACE(4) & STRZERO(SEL, 3), BIARR(SEL))
            End If
            ' Normalises to the first four characters plus the remainder, with a substring
            ' removed, padded by ASPACE to width 16.
            TEM = drLEFT(TEM, 4) & ASPACE(STRT(SUBS(TEM, 5, 10000000), CODEBLOCK_92, ""), 16)
        End If
        ' SUBS_2 takes precedence: with it a slice is returned; with only SUBS_1 the tail from
        ' that position.
        If SUBS_2 > 0 Then
            Return SUBS(TEM, SUBS_1, SUBS_2)
        End If
        If SUBS_1 > 0 Then
            Return SUBS(TEM, SUBS_1, 10000000)
        End If
        Return TEM
    End Function

    Public Function JI_UP(ByVal MEA As Decimal) As String
        Dim MJUNIT As Decimal = 0
        ' Fraction part, scaled by 1000 below. Example: MEA 2.5 gives whole part 2 and fraction
        ' 500, joined by a separator literal.
        MJUNIT = MEA - Int(MEA)
        If MEA >= 1 And MJUNIT > 0 Then
            Return TRA(Int(MEA), CODEBLOCK_94, CODEBLOCK_95) & CODEBLOCK_96 & TRA(MJUNIT * 1000, CODEBLOCK_97, CODEBLOCK_98)
        ElseIf MEA < 1 And MJUNIT > 0 Then
            ' Quantities under one show blanks in place of the whole part.
            Return SPACE(4) & CODEBLOCK_99 & TRA(MJUNIT * 1000, CODEBLOCK_100, CODEBLOCK_101)
        End If
        ' Whole quantities get a literal and four blanks where the fraction would go.
        Return TRA(Int(MEA), CODEBLOCK_102, CODEBLOCK_103) & CODEBLOCK_104 + SPACE(4)
    End Function

    Public Function Ea2Box(ByVal BoxUnit As Decimal, ByVal nEa As Decimal) As String
        Dim BOX As Integer = 0
        ' A zero box size skips the division, so every unit counts as loose.
        If BoxUnit = 0 Then
            BOX = 0
        Else
            ' Boxes are counted on the absolute quantity and truncated. Example: BoxUnit 12 and
            ' nEa 30 give 2 boxes and 6 loose; nEa -30 gives -2 and -6.
            BOX = Int(ABS(nEa) / BoxUnit)
        End If
        If nEa >= 0 Then
            Dim EEA As Decimal = nEa - (CType(BOX, Decimal) * BoxUnit)
            Return drSTR(CType(BOX, Decimal), 4) & CODEBLOCK_107 & TRA(EEA, xxPICEA).Trim & CODEBLOCK_108 & CODEBLOCK_109 & TRA(BoxUnit, xxPICEA).Trim & CODEBLOCK_110
        Else
            Dim EEA As Decimal = ABS(nEa) - (CType(BOX, Decimal) * BoxUnit)
            Return drSTR(CType(-BOX, Decimal), 4) & CODEBLOCK_112 & TRA(-EEA, xxPICEA).Trim & CODEBLOCK_113 & CODEBLOCK_114 & TRA(BoxUnit, xxPICEA).Trim & CODEBLOCK_115
        End If
    End Function

    Public Function GUMPIC(ByVal PIC As String) As String
        Dim dd As String
        If svGUMSOSU = 0 Then Return PIC
        ' Appending a suffix and keeping the rightmost LEN(PIC) characters shifts the picture left
        ' while keeping its width.
        dd = Right(PIC & CODEBLOCK_116, LEN(PIC))
        If Left(dd, 1) = CODEBLOCK_117 Then
            dd = CODEBLOCK_118 & SUBS(dd, 2, 10000000)
        End If
        Return dd
    End Function

    Public Function TRA(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal STAR As String = "N") As String

        Dim ARG As String, ARGS As String, LENIC As Integer, I As Integer
        Dim drh As Integer
        Dim pp As String

        Dim sss As String
        ' Zero is rendered by cfgTRA_SPACE first; only values 1 and 2 short-circuit.
        If NUM = 0 Then
            If cfgTRA_SPACE = 1 Then
                Return RSPACE(CODEBLOCK_119, PIC.Length)
            ElseIf cfgTRA_SPACE = 2 Then
                Return SPACE(PIC.Length)
            End If
        End If

        ' A given fill character with a zero value repeats that character across the picture
        ' width.
        If STAR = CODEBLOCK_120 And NUM = 0 Then
            Return REPL(STAR, LEN(PIC))
        End If

        pp = TRANS(NUM, PIC)

        ' With no marker in the TRANS output, that output is returned as is; otherwise it is split
        ' into the part before the marker and the rest.
        drh = drAT(CODEBLOCK_121, pp, False)

        If drh = 0 Then
            Return pp
        Else
            ARG = SUBS(pp, 1, drh - 1)
        End If

        ' An all-blank leading part gets its last character replaced by a literal.
        If ARG.Trim = "" Then
            ARG = SUBS(ARG, 1, LEN(ARG) - 1) & CODEBLOCK_123
        End If

        If STAR = CODEBLOCK_124 Then
            ARG = STRT(ARG, CODEBLOCK_125, CODEBLOCK_126)
        End If

        ARGS = SUBS(pp, drh, 10000000)

        LENIC = LEN(ARGS)

        ' Set before the loop, so the zero tests below always see 2.
        cfgTRA_ZERO = 2

        Dim TCOMMA As String = ""
        For I = 1 To LENIC
            sss = SUBS(ARGS, I, 1)
            ' For this character, the tail from this point evaluating to zero chooses one literal,
            ' any other tail the other.
            If sss = CODEBLOCK_130 Then '==>0일때
                If cfgTRA_ZERO >= 1 And drVAL(SUBS(ARGS, I, 10000000), True) = 0 Then
                    TCOMMA = TCOMMA & CODEBLOCK_131
                Else
                    TCOMMA = TCOMMA & CODEBLOCK_132
                End If
            ElseIf sss = CODEBLOCK_133 Then
                If cfgTRA_ZERO <= 1 Then
                    TCOMMA = TCOMMA & CODEBLOCK_134
                Else
                    ' Whether the digits after this character are positive decides which literal
                    ' replaces it.
                    If drVAL(SUBS(ARGS, I + 1, 10000000), True) > 0 Then
                        TCOMMA = TCOMMA & CODEBLOCK_135
                    Else
                        TCOMMA = TCOMMA & CODEBLOCK_136
                    End If
                End If
            Else
                TCOMMA = TCOMMA & SUBS(ARGS, I, 1)
            End If
        Next
        Return (ARG + TCOMMA).Trim

    End Function

    Public Function TRG(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal STAR As String = "N") As String
        Dim pic소수 As String, dd As String
        ' Without svGUMSOSU this is TRA; otherwise the picture is shifted as in GUMPIC before
        ' formatting, and the result is trimmed.
        If svGUMSOSU = 0 Then Return TRA(NUM, PIC, STAR)
        pic소수 = Right(PIC & CODEBLOCK_137, LEN(PIC))
        If Left(pic소수, 1) = CODEBLOCK_138 Then
            pic소수 = CODEBLOCK_139 & SUBS(pic소수, 2, 10000000)
        End If
        dd = TRA(NUM, pic소수, STAR).Trim
        Return dd
    End Function

    Public Function DemoCheck(ByRef mDay1 As String, ByRef mDay2 As String, ByRef mYear1 As Integer, ByRef mYear2 As Integer, Optional ByVal is범위경고 As Boolean = True) As String
        Dim senddate As String, EndDate As Boolean
        EndDate = True
        ' Permission checks 50 to 59 are tried in order and the first match wins. The first grants
        ' an unrestricted range; the others set an earliest start date relative to today; no match
        ' returns a fixed message with the dates unchanged.
        If ChkPass(CODEBLOCK_140, 50, "") Then
            EndDate = False
            GoTo user9999
        End If
        If ChkPass(CODEBLOCK_141, 51, "") Then
            senddate = drLEFT(DTOC(Now.AddYears(-1), False, 0), 2) & CODEBLOCK_142
        ElseIf ChkPass(CODEBLOCK_143, 52, "") Then
            senddate = drLEFT(DTOC(Now.AddMonths(-1), False, 0), 2) & CODEBLOCK_144
        ElseIf ChkPass(CODEBLOCK_145, 53, "") Then
            senddate = drLEFT(DTOC(Now.AddMonths(-1), False, 0), 5) & CODEBLOCK_146
        ElseIf ChkPass(CODEBLOCK_147, 54, "") Then
            senddate = DTOC(Now.AddDays(-31), False, 0)
        ElseIf ChkPass(CODEBLOCK_148, 55, "") Then
            senddate = drLEFT(DTOC(Now, False, 0), 5) & CODEBLOCK_149
        ElseIf ChkPass(CODEBLOCK_150, 56, "") Then
            senddate = DTOC(Now.AddDays(-7), False, 0)
        ElseIf ChkPass(CODEBLOCK_151, 57, "") Then
            senddate = DTOC(Now.AddDays(-3), False, 0)
        ElseIf ChkPass(CODEBLOCK_152, 58, "") Then
            senddate = DTOC(Now.AddDays(-1), False, 0)
        ElseIf ChkPass(CODEBLOCK_153, 59, "") Then
            senddate = DTOC(Now, False, 0)
        Else
            Return CODEBLOCK_154
        End If
user9999:
        ' Dates compare as text, so both values must share one fixed-width format whose text order
        ' follows date order.
        If mDay1 < senddate Then mDay1 = senddate
        ' DayStart and DayLimit hold a four-digit year; SUBS from position 3 drops the century so
        ' the clamped value matches the two-digit form of mDay1 and mDay2.
        If YEAR4(mDay1) < DayStart Then mDay1 = SUBS(DayStart, 3, 10000000)
        If YEAR4(mDay1) > DayLimit Then mDay1 = SUBS(DayLimit, 3, 10000000)
        If YEAR4(mDay2) > DayLimit Then mDay2 = SUBS(DayLimit, 3, 10000000)
        ' The output years come from the clamped dates, so they always fall inside DayStart to
        ' DayLimit for mDay1.
        mYear1 = CTOD(YEAR4(mDay1)).Year
        mYear2 = CTOD(YEAR4(mDay2)).Year

        ' Restricted users get a message with the adjusted range; the reversed-range warning
        ' applies only to the unrestricted path.
        If EndDate Then Return CODEBLOCK_155 & DTOC4(CDate(mDay1), False) & CODEBLOCK_156 & DTOC4(CDate(mDay2), False)
        If is범위경고 Then
            If mDay1 > mDay2 Then
                Return YEAR4(mDay1) & CODEBLOCK_157 & YEAR4(mDay2) & CODEBLOCK_158
            End If
        End If
        Return ""
    End Function

    Public Function Session안드로이드(ByVal Session As System.Web.SessionState.HttpSessionState, ByVal server As System.Web.HttpServerUtility, ByVal Request As System.Web.HttpRequest, ByVal Response As System.Web.HttpResponse) As Boolean
        ' Marks the session as mobile; the value is also stored in the session and a cookie below.
        xWEB_Users = 1 '// 모바일 버젼
        Session(CODEBLOCK_159) = CODEBLOCK_160
        Session(CODEBLOCK_161) = xWEBID.ToUpper
        Session(CODEBLOCK_162) = ConnStr
        Session(CODEBLOCK_163) = xID
        Session(CODEBLOCK_164) = xID
        Session(CODEBLOCK_165) = permit1
        ' Characters 1 to 5 and 6 to 10 of profile become the fixed branch and employee codes,
        ' kept in the session and in x지점고정 and x사원고정.
        Session(CODEBLOCK_166) = drVAL(SUBS(profile, 1, 5), True)
        Session(CODEBLOCK_167) = drVAL(SUBS(profile, 6, 5), True)
        x지점고정 = CInt(drVAL(SUBS(profile, 1, 5), True))
        x사원고정 = CInt(drVAL(SUBS(profile, 6, 5), True))
        Dim tz As String
        tz = ConnStr
        tz = STRT(ConnStr, CODEBLOCK_168, CODEBLOCK_169)
        ' Text cookies are encrypted through F암호걸기; the two numeric code cookies below are written
        ' as plain values.
        Response.Cookies(CODEBLOCK_170).Value = F암호걸기(Session(CODEBLOCK_171).ToString, False)
        Response.Cookies(CODEBLOCK_172).Value = F암호걸기(xWEBID.ToUpper, False)
        Response.Cookies(CODEBLOCK_173).Value = F암호걸기(Session(CODEBLOCK_174).ToUpper, False)
        Response.Cookies(CODEBLOCK_175).Value = F암호걸기(ConnStr, False)

        Response.Cookies(CODEBLOCK_176).Value = F암호걸기(Session(CODEBLOCK_177).ToUpper, False)
        Response.Cookies(CODEBLOCK_178).Value = x지점고정
        Response.Cookies(CODEBLOCK_179).Value = x사원고정
        ' Each cookie expires one day after this call.
        Response.Cookies(CODEBLOCK_180).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_181).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_182).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_183).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_184).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_185).Expires = Now.AddDays(1)
        Response.Cookies(CODEBLOCK_179).Expires = Now.AddDays(1)
        Session(CODEBLOCK_186) = xWEB_Users
        Response.Cookies(CODEBLOCK_187).Value = F암호걸기(Session(CODEBLOCK_188).ToString, False)
        Response.Cookies(CODEBLOCK_189).Expires = Now.AddDays(1)

        ' Stores the current time, encrypted, as the session's login timestamp.
        Dim td As String = Format(Now, CODEBLOCK_190)
        Response.Cookies(CODEBLOCK_191).Value = F암호걸기(td, False)
        Response.Cookies(CODEBLOCK_192).Expires = Now.AddDays(1)
    End Function

End Class
