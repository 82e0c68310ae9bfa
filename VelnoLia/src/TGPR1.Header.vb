Imports VelnoLia.VatUtil
Imports VelnoLia.DBUtil
Imports VelnoLia.MainUt
Imports VelnoLia.JIN
Imports VelnoLia.ILUTIL
Partial Public Class TGPR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one header line from the date, the layout rows in a날짜서명항목, a customer code chosen from
    ''' aKind, and aSawon, and returns it. In each row of a날짜서명항목, column 0 is compared with keys and
    ''' column 1 goes through CInt. That number is the width passed to util.prtASPACE or the count
    ''' passed to util.REPL, so a column 1 that is not numeric throws. As side effects the function
    ''' also sets m대표비고1삭제용 and writes util.cfg settings.
    ''' </summary>
    Private Function F머리줄만들기(ByVal aNo As Integer, _
                       ByVal aKind As Integer, _
                       ByVal aGurae As Integer, _
                       ByVal aGurae2 As Integer, _
                       ByVal aSawon As Integer) As String
        Dim i As Integer
        Dim ls출력 As String
        Dim li유령 As Integer
        Dim p유령정보 As Integer
        Dim ls날짜 As String
        Dim ld출력 As Date

        Dim lsTEMP As String
        Dim bat포함 As Boolean
        Dim dr05_TEMP() As Integer
        Dim svAttCode As Integer

        ' Customer lookups use aGurae2 for aKind 19, 22 or 26 and aGurae for any other kind. For
        ' example, aKind = 22 gives svAttCode = aGurae2 and aKind = 5 gives aGurae. The same
        ' three-value set is built again inside the loop, so both places must change together.
        dr05_TEMP = New Integer() {19, 22, 26}
        If util.ASCAN(dr05_TEMP, aKind) > -1 Then
            svAttCode = aGurae2
        Else
            svAttCode = aGurae
        End If
        ' mDate is parsed once, and ld출력 serves both the leading date and the date column inside
        ' the loop.
        ld출력 = util.CTOD(mDate)
        ls날짜 = ""
        ' config.cfgDISP_DATE sets the leading date. Values 1 and 2 pass the setting to
        ' util.DTOC4영문지원 and add the weekday from util.YOIL. Value 3 leaves the leading date
        ' empty. Any other value builds the date from parts.
        Select Case config.cfgDISP_DATE
            Case 1, 2
                ls날짜 = util.DTOC4영문지원(ld출력, False, config.cfgDISP_DATE) & StrRes.Text(3328412) & util.YOIL(ld출력, True) & StrRes.Text(3328418)
            Case 3
                ls날짜 = ""
            Case Else
                ls날짜 = ld출력.Year.ToString() & StrRes.Text(3328424)
                ' With config.cfgFPGDATE = 2 the date has year and month, with 3 only the year,
                ' and with any other value month, day and weekday as well. Month and day go
                ' through util.STRZERO with length 2.
                Select Case config.cfgFPGDATE
                    Case 2
                        ls날짜 = ls날짜 & util.STRZERO(ld출력.Month, 2) & StrRes.Text(3328430)
                    Case 3
                        ls날짜 &= StrRes.Text(3328442)
                    Case Else
                        ls날짜 = ls날짜 & util.STRZERO(ld출력.Month, 2) & StrRes.Text(3328460) & util.STRZERO(ld출력.Day, 2) & StrRes.Text(3328466) & util.YOIL(ld출력, False) & StrRes.Text(3328472)
                End Select
        End Select

        ' bat포함 becomes True as soon as util.drAT returns more than zero for some row's column 0.
        ' It stays False, its default, when a날짜서명항목 is empty or no row gives a positive result. The
        ' loop stops at the first match.
        For i = 0 To a날짜서명항목.GetUpperBound(0)
            If util.drAT(StrRes.Text(3328478), CStr(a날짜서명항목(i, 0)), False) > 0 Then
                bat포함 = True
                Exit For
            End If
        Next

        ' With config.cfgGPR_CKIND = 0 the text after the date is InWork. Any other value uses
        ' util.SPACE(4) instead.
        lsTEMP = ""
        If config.cfgGPR_CKIND = 0 Then
            lsTEMP = InWork
        Else
            lsTEMP = util.SPACE(4)
        End If
        ' When bat포함 is set, the date part is padded through util.prtASPACE to width 19, so the
        ' columns after it start at a fixed position whatever the date form. Otherwise the date
        ' part keeps its own length. InWorkKind = 3 gives four spaces in the first branch and
        ' nothing in the second.
        If bat포함 Then
            ls출력 = ls날짜 & StrRes.Text(3328486) & util.StrIF(InWorkKind = 3, util.SPACE(4), lsTEMP)
            ls출력 = util.prtASPACE(ls출력, 19, StrRes.Text(3328492))
        Else
            ls출력 = ls날짜 & util.StrIF(InWorkKind = 3, "", StrRes.Text(3328498) & lsTEMP)
        End If

        ' li유령 keeps a numeric util.cfg value so it can be written back after the loop. CInt
        ' throws here if the text is not numeric, and no setting has been changed by then.
        li유령 = CInt(util.cfg숫자(StrRes.Text(3328504), CStr(0), ""))
        p유령정보 = 0
        ' A per-customer value is read through DBUtil.GuraeRead only when svAttCode is positive,
        ' config.svRCOMP is positive and MainUt.VIP유료(False) is true. A positive result is written
        ' through util.cfg before any column is built. A result of zero or less writes nothing.
        If svAttCode > 0 And (config.svRCOMP > 0 And MainUt.VIP유료(False)) Then
            p유령정보 = CInt(DBUtil.GuraeRead(StrRes.Text(3328518), svAttCode, False, False))
            If p유령정보 > 0 Then
                util.cfg(StrRes.Text(3328536), CStr(p유령정보))
            End If
        End If

        ' Columns are appended in the order of the rows of a날짜서명항목, so row order is print order. Each
        ' key is compared as a whole string, and the first matching Case wins. A row whose key
        ' matches no Case adds nothing.
        For i = 0 To a날짜서명항목.GetUpperBound(0)
            Select Case a날짜서명항목(i, 0).ToString()
                ' Keys built with config.SaName are evaluated each time the Select reaches them,
                ' so these column keys follow whatever config.SaName returns.
                Case config.SaName(StrRes.Text(3328550))
                    ls출력 &= util.prtASPACE(lb사원, CInt(a날짜서명항목(i, 1)), StrRes.Text(3328558))
                Case StrRes.Text(3328564)
                    ' Besides being printed, the padded p대표비고1 is trimmed and stored in m대표비고1삭제용. m대표비고1삭제용
                    ' therefore ends up holding the value from the last such row in the layout,
                    ' and it is left unchanged when the layout has no such row.
                    ls출력 = ls출력 & StrRes.Text(3328578) & util.prtASPACE(p대표비고1, CInt(a날짜서명항목(i, 1)), StrRes.Text(3328584))
                    m대표비고1삭제용 = util.prtASPACE(p대표비고1, CInt(a날짜서명항목(i, 1)), StrRes.Text(3328590)).Trim()
                Case StrRes.Text(3328596)
                    ls출력 = ls출력 & StrRes.Text(3328610) & util.prtASPACE(p대표비고2, CInt(a날짜서명항목(i, 1)), StrRes.Text(3328616))
                Case StrRes.Text(3328622)
                    ' This column rebuilds ls날짜 from config.cfgFPGDATE alone and ignores
                    ' config.cfgDISP_DATE. A layout can therefore show a date here even when
                    ' setting 3 left the leading date empty. The leading part already in ls출력 is
                    ' not affected.
                    ls날짜 = ld출력.Year.ToString() & StrRes.Text(3328644)
                    Select Case config.cfgFPGDATE
                        Case 2
                            ls날짜 = ls날짜 & util.STRZERO(ld출력.Month, 2) & StrRes.Text(3328650)
                        Case 3
                            ls날짜 &= StrRes.Text(3328662)
                        Case Else
                            ls날짜 = ls날짜 & util.STRZERO(ld출력.Month, 2) & StrRes.Text(3328680) & util.STRZERO(ld출력.Day, 2) & StrRes.Text(3328686) & util.YOIL(ld출력, False) & StrRes.Text(3328692)
                    End Select
                    ls출력 = ls출력 & StrRes.Text(3328698) & util.prtASPACE(ls날짜, CInt(a날짜서명항목(i, 1)), StrRes.Text(3328704))
                Case StrRes.Text(3328710)
                    ls출력 = ls출력 & StrRes.Text(3328722) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3328728), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328736))
                Case StrRes.Text(3328742)
                    ls출력 = ls출력 & StrRes.Text(3328756) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3328762), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328772))
                Case StrRes.Text(3328778)
                    ls출력 = ls출력 & StrRes.Text(3328792) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3328798), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328808))
                Case StrRes.Text(3328814)
                    ' Each customer column reads its own key from DBUtil.GuraeRead using
                    ' svAttCode. With a code of zero or less, an empty value is padded instead, so
                    ' the column still takes its width and later columns stay aligned.
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3328826) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3328832), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328846))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3328852) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3328858))
                    End If
                Case StrRes.Text(3328864)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3328872) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3328878), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328888))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3328894) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3328900))
                    End If
                Case StrRes.Text(3328906)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3328916) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3328922), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328934))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3328940) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3328946))
                    End If
                Case StrRes.Text(3328952)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3328960) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3328966), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3328976))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3328982) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3328988))
                    End If
                Case StrRes.Text(3328994)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3329002) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3329008), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329020))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329026) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3329032))
                    End If
                Case StrRes.Text(3329038)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3329046) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3329052), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329066))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329072) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3329078))
                    End If
                Case StrRes.Text(3329084)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3329092) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3329098), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329110))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329116) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3329122))
                    End If
                ' These rows add no data. They only add filler from util.REPL, repeated by the
                ' number in the row, to space out the following columns.
                Case StrRes.Text(3329128)
                    ls출력 &= util.REPL(StrRes.Text(3329142), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329148)
                    ls출력 &= util.REPL(StrRes.Text(3329166), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329172)
                    ls출력 &= util.REPL(StrRes.Text(3329190), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329196)
                    ls출력 &= util.REPL(StrRes.Text(3329214), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329220)
                    ls출력 &= util.REPL(StrRes.Text(3329238), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329244)
                    ' These columns print fixed resource texts, each padded to the width in its
                    ' row.
                    ls출력 = ls출력 & StrRes.Text(3329260) & util.prtASPACE(StrRes.Text(3329266), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329278))
                Case StrRes.Text(3329284)
                    ls출력 = ls출력 & StrRes.Text(3329300) & util.prtASPACE(StrRes.Text(3329306), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329318))
                Case StrRes.Text(3329324)
                    ls출력 = ls출력 & StrRes.Text(3329340) & util.prtASPACE(StrRes.Text(3329346), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329358))
                Case StrRes.Text(3329364)
                    ' The joined number is built from mJunNo through util.drSTR with 4 and from
                    ' aNo through util.PSTR, with resource text around them. The next Case prints
                    ' the mJunNo part alone.
                    ls출력 = ls출력 & StrRes.Text(3329386) & util.prtASPACE(util.drSTR(mJunNo, 4).Trim() & StrRes.Text(3329392) & util.PSTR(aNo) & StrRes.Text(3329398).Trim(), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329406))
                Case StrRes.Text(3329412)
                    ls출력 = ls출력 & StrRes.Text(3329424) & util.prtASPACE(util.drSTR(mJunNo, 4), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329430))
                Case StrRes.Text(3329436)
                    ls출력 = ls출력 & StrRes.Text(3329454) & util.prtASPACE(StrRes.Text(3329460), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329474))
                Case config.SaName(StrRes.Text(3329480)) & StrRes.Text(3329488)
                    ls출력 = ls출력 & StrRes.Text(3329496) & util.prtASPACE(config.SaName(StrRes.Text(3329502)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329510))
                Case config.SaName(StrRes.Text(3329516)) & StrRes.Text(3329524)
                    ' Employee columns call DBUtil.SaRead only when aSawon is positive. Zero or
                    ' less pads an empty value, which keeps the width.
                    If aSawon > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3329532) & util.prtASPACE(CStr(DBUtil.SaRead(StrRes.Text(3329538), aSawon, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329548))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329554) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3329560))
                    End If
                Case config.SaName(StrRes.Text(3329566)) & StrRes.Text(3329574)
                    If aSawon > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3329584) & util.prtASPACE(CStr(DBUtil.SaRead(StrRes.Text(3329590), aSawon, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329602))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329608) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3329614))
                    End If
                ' The value comes from util.TIME each time the line is built, not from stored
                ' data.
                Case StrRes.Text(3329620)
                    ls출력 = ls출력 & StrRes.Text(3329632) & util.prtASPACE(util.TIME(False, True), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329638))
                ' Five keys share this arm, and all of them add the same filler.
                Case StrRes.Text(3329644), StrRes.Text(3329660), StrRes.Text(3329676), StrRes.Text(3329692), StrRes.Text(3329708)
                    ls출력 &= util.REPL(StrRes.Text(3329724), CInt(a날짜서명항목(i, 1)))
                Case StrRes.Text(3329730)
                    ls출력 = ls출력 & StrRes.Text(3329742) & util.prtASPACE(config.cfgFPDO1, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329748))
                Case StrRes.Text(3329754)
                    ls출력 = ls출력 & StrRes.Text(3329766) & util.prtASPACE(config.cfgFPDO2, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329772))
                Case StrRes.Text(3329778)
                    ls출력 = ls출력 & StrRes.Text(3329790) & util.prtASPACE(config.cfgFPDO3, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329796))
                Case StrRes.Text(3329802)
                    ls출력 = ls출력 & StrRes.Text(3329814) & util.prtASPACE(config.cfgFPDO4, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329820))
                Case StrRes.Text(3329826)
                    ls출력 = ls출력 & StrRes.Text(3329838) & util.prtASPACE(config.cfgFPDO5, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329844))
                Case StrRes.Text(3329850)
                    ' The ILUTIL.RECENT_DATE lookup runs only when MainUt.VIP유료(False) is true.
                    ' Otherwise a fixed resource text fills the column at the same width.
                    If MainUt.VIP유료(False) Then
                        ls출력 = ls출력 & StrRes.Text(3329880) & util.prtASPACE(ILUTIL.RECENT_DATE(svAttCode, mDate, mJunNo), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329886))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329892) & util.prtASPACE(StrRes.Text(3329898), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329910))
                    End If
                Case StrRes.Text(3329916)
                    ' This uses the same kind set as at the top, but the lookup here uses aGurae
                    ' itself, not svAttCode. For aKind 19, aGurae is read even though svAttCode is
                    ' aGurae2. Every other kind prints config.svCOMPTEL.
                    dr05_TEMP = New Integer() {19, 22, 26}
                    If util.ASCAN(dr05_TEMP, aKind) > -1 Then
                        ls출력 = ls출력 & StrRes.Text(3329928) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3329934), aGurae, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3329944))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3329950) & util.prtASPACE(config.svCOMPTEL, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329956))
                    End If
                Case StrRes.Text(3329962)
                    ls출력 = ls출력 & StrRes.Text(3329978) & util.prtASPACE(config.xID, CInt(a날짜서명항목(i, 1)), StrRes.Text(3329984))
                Case StrRes.Text(3329990)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3330000) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3330006), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330018))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3330024) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3330030))
                    End If
                Case StrRes.Text(3330036)
                    ls출력 = ls출력 & StrRes.Text(3330048) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3330054), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330062))
                ' The code itself is printed through util.PSTR, so for kinds 19, 22 and 26 this
                ' column shows aGurae2.
                Case StrRes.Text(3330068)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3330086) & util.prtASPACE(util.PSTR(svAttCode), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330092))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3330098) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3330104))
                    End If
                Case StrRes.Text(3330110)
                    ls출력 = ls출력 & StrRes.Text(3330122) & util.prtASPACE(p주문번호, CInt(a날짜서명항목(i, 1)), StrRes.Text(3330128))
                Case StrRes.Text(3330134)
                    If svAttCode > 0 Then
                        ls출력 = ls출력 & StrRes.Text(3330144) & util.prtASPACE(CStr(DBUtil.GuraeRead(StrRes.Text(3330150), svAttCode, False, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330164))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3330170) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3330176))
                    End If
                Case config.SaName(StrRes.Text(3330182)) & StrRes.Text(3330190)
                    ' This employee column also needs MainUt.F특수업종(5) to be true. Because of
                    ' AndAlso, that call is made only when aSawon is positive.
                    If aSawon > 0 AndAlso MainUt.F특수업종(5) Then
                        ls출력 = ls출력 & StrRes.Text(3330210) & util.prtASPACE(CStr(DBUtil.SaRead(StrRes.Text(3330216), aSawon, False)), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330228))
                    Else
                        ls출력 = ls출력 & StrRes.Text(3330234) & util.prtASPACE("", CInt(a날짜서명항목(i, 1)), StrRes.Text(3330240))
                    End If
                Case StrRes.Text(3330246)
                    ls출력 = ls출력 & StrRes.Text(3330262) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3330268), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330290))
                Case StrRes.Text(3330296)
                    ls출력 = ls출력 & StrRes.Text(3330314) & util.prtASPACE(VatUtil.sv공급자대체(StrRes.Text(3330320), "", "", False, 0), CInt(a날짜서명항목(i, 1)), StrRes.Text(3330344))
                ' An unknown key appends an empty string, so ls출력 does not change.
                Case Else
                    ls출력 &= ""
            End Select
        Next

        ' After all columns are built, the value saved in li유령 is written back through util.cfg.
        util.cfg(StrRes.Text(3330350), CStr(li유령))
        ' The line length is the leading part plus every padded width, separator and filler.
        ' Nothing here trims or limits it.
        Return ls출력
    End Function
End Class
