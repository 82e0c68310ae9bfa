' Holds one web login's state: connections, user identity, company details and a large set of
' numeric and text settings. LoadCfg fills the settings through cfgRead and cfg숫자, which read rows
' held by a Dr_ini_Web object, and finishes by calling cfgF지점환경 to build the OUTARR lists.
' GEJONG_READ reloads the account arrays GURARR and BIARR through SOS2.RGUR_LOAD, then overlays
' names taken from the INI_REAL table. The other members read those fields: permission checks
' against xPassLevel, signed balance and stock rules, fixed-column number formatting (TRA, TRG,
' JI_UP, Ea2Box) and date-range clamping. Session안드로이드 copies the login fields into the ASP.NET
' session and into cookies. OUTARR and svRCOMPxx are written by index during LoadCfg, so they must
' already be allocated when it runs.
Imports System.Data.OleDb

Public Class Dr_Web
    ''' <summary>
    ''' DemoCheck uses DayStart and DayLimit as bounds on the viewable range. It compares them as
    ''' text with four-digit-year dates, and copies their text from the third character on into the
    ''' day fields when it clamps.
    ''' </summary>
    Public DayStart As String
    Public DayLimit As String
    Public KEYLIMIT As String
    ''' <summary>
    ''' Session안드로이드 copies this string into the session, and an encrypted copy into a cookie.
    ''' </summary>
    Public ConnStr As String            '로그인회사
    ''' <summary>
    ''' PART_FOUND reads item part codes through this connection when the caller gives none.
    ''' </summary>
    Public Conn As OleDb.OleDbConnection            '로그인회사
    Public ParamConn As OleDb.OleDbConnection            '로그인회사
    Public SMARTConn As OleDb.OleDbConnection            '로그인회사

    Public xWEBID As String
    ''' <summary>
    ''' cfgRead appends this user id to a settings key ("field~id") to look for a per-user value
    ''' before the shared one, and TimeStamp pads it after the time.
    ''' </summary>
    Public xID As String
    Public xPASSWORD As String
    Public xCPU As String
    ''' <summary>
    ''' Path handed to Dr_ini_Web when cfg or cfgRead creates ini on first use.
    ''' </summary>
    Public iniPath As String
    Public permit1 As String
    ''' <summary>
    ''' Session안드로이드 parses characters 1–5 as the branch number and characters 6–10 as the staff
    ''' number.
    ''' </summary>
    Public profile As String
    Public x지점고정 As Integer
    Public x사원고정 As Integer
    Public x복수공급자고정 As Integer
    ''' <summary>
    ''' Default permission string for ChkPass. Each menu flag is a single character at a position
    ''' computed from the menu name.
    ''' </summary>
    Public xPassLevel As String

    Public xWEB_Users As Integer
    '===============================================주어짐
    Public xJIGWON As String
    Public xJIGWON명 As String
    '===============================================  

    Public ini As Dr_ini_Web

    Public cfgFWORK As Integer
    ''' <summary>
    ''' Account text in fixed columns, indexed from 1. GEJONG_READ keeps columns 1–5 as a prefix,
    ''' rewrites the name after them and tests column 22 as a kind marker. GURSTR, GURSTR_Int_Str
    ''' and GURSTR_Int2 return empty text for index 0 or an index past the upper bound.
    ''' </summary>
    Public GURARR As String()
    ''' <summary>
    ''' Expense-account list built by GEJONG_READ as a three-wide number, a separator and a name.
    ''' BISTR pads entries to a fixed width.
    ''' </summary>
    Public BIARR As String()
    Public GURARR코드정렬 As String()
    Public GURARR인덱스정렬 As Integer()

    Public xVIP As Integer
    ''' <summary>
    ''' GEJONG_READ sets this to True before it runs its query, so it stays True even when the read
    ''' fails.
    ''' </summary>
    Public xGEJONG As Boolean

    ''' <summary>
    ''' The value "수기" switches the option lists in LoadCfg and the name-merge rules in GEJONG_READ.
    ''' </summary>
    Public MAINWORK As String

    Public svSTARTYEAR As Integer
    Public svCOMPANY As String
    Public svCOMPMAN As String
    Public svCOMPUP As String
    Public svCOMPJONG As String
    Public svCOMPTEL As String
    Public svCOMPFAX As String
    Public svCOMPNO As String
    Public SV부서 As String
    Public SV담당 As String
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
    Public svFPANVAT As Integer
    Public svFBANOL As Integer
    Public svFBANOL2 As Integer
    Public svFBANOL3 As Integer
    Public svFS_BALJU As Integer
    Public svFJIJAN As Integer
    Public svFJEGO As Integer
    Public svFJEGOGUM As Integer
    Public svJUNNO As Integer
    Public svFWONGA As Integer
    Public svILHIS As Integer

    Public svMISU_MAX As Integer
    Public svMAC_PERMIT As Integer

    Public svRCOMP As Integer
    ''' <summary>
    ''' LoadCfg fills slots 1 up to the upper bound, each with four values joined by "~". Slot 0 is
    ''' not written.
    ''' </summary>
    Public svRCOMPxx() As String
    '--------------------------------------------------
    Public xl복수공급자 As ArrayList
    '--------------------------------------------------
    Public svCH_GURKIND As Integer
    Public svBANIB As Integer
    Public svHAJO_JAN As Integer
    Public svPIC_EA_PR As String
    Public svFBUGA As Decimal

    ''' <summary>
    ''' When this is 0, GUMPIC returns the picture unchanged and TRG is plain TRA.
    ''' </summary>
    Public svGUMSOSU As Integer


    ''' <summary>
    ''' TRA assigns 2 to this field on every call before testing it, so its digit rules always run
    ''' with 2.
    ''' </summary>
    Public cfgTRA_ZERO As Integer
    ''' <summary>
    ''' Controls TRA's output for zero: 1 gives a right-aligned "0" the width of the picture, 2
    ''' gives blanks of that width, and any other value formats zero normally.
    ''' </summary>
    Public cfgTRA_SPACE As Integer
    ''' <summary>
    ''' cfgF지점환경 writes indexes 1–300, so OUTARR needs an upper bound of at least 300. OUTARR2
    ''' receives the positive values packed from index 1.
    ''' </summary>
    Public OUTARR() As Integer
    Public OUTARR2() As Integer
    ''' <summary>
    ''' Highest OUTARR index holding a positive value. LoadCfg resets it to 0 before cfgF지점환경
    ''' recomputes it.
    ''' </summary>
    Public xxJIEA As Integer
    ''' <summary>
    ''' is사용환경항목 searches this with BinarySearch, which requires the list to be sorted ascending.
    ''' </summary>
    Public x개별환경리스트 As ArrayList
    Public a단가처리법() As String

    Public svSP_EDATE As String

    Public cfgFPART As String
    Public cfgFSaName As String
    Public cfgFPHANG1 As String
    Public cfgFPHANG2 As String
    Public cfgFPHANG3 As String

    ''' <summary>
    ''' Picture strings for quantity and price. Ea2Box formats with xxPICEA, and LoadCfg loads both
    ''' from the 60-character PIC_EA_PR setting.
    ''' </summary>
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



#Region " 영역처리 관련 클래스"
    ''' <summary>
    ''' Returns the label used for the staff role in printed text: the trimmed setting, or a fixed
    ''' word when the setting is empty.
    ''' </summary>
    Public Function SaName(Optional ByVal cRETURN As String = "사원") As String
        If util.EMPTY(cfgFSaName) Then
            Return "사원"
        Else
            Return util.TRIM(cfgFSaName)
        End If

    End Function
    ''' <summary>
    ''' Looks up one permission flag. An empty override falls back to xPassLevel.
    ''' </summary>
    Public Function ChkPass(ByVal cMenu As String, ByVal nPosi As Integer, Optional ByVal PassLevel지정 As String = "") As Boolean
        If PassLevel지정 = "" Then PassLevel지정 = xPassLevel
        ' The flag sits at pointer+nPosi-1. For example, a pointer of 10 with nPosi 3 reads
        ' character 12, and only the exact text "노출" grants access.
        Dim nSTART As Integer = config.F메뉴포인터(cMenu, nPosi)
        If util.SUBS(PassLevel지정, nSTART + nPosi - 1, 1) = "노출" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reloads the account arrays, then overlays names from INI_REAL rows where gubun is 8888.
    ''' Column cfg gives the account index and DataS1 gives the name. Returns False only when the
    ''' query throws, and by then the arrays are already reloaded.
    ''' </summary>
    Public Function GEJONG_READ(ByVal conn As OleDb.OleDbConnection) As Boolean

        SOS2.RGUR_LOAD(Me)

        ' For work type 38, account 45 gets a fixed name, but a table row for index 45 processed
        ' later can still replace it.
        If cfgFWORK = 38 Then GURARR(45) = "치과보험"

        xGEJONG = True
        Dim SQL As String = "SELECT * FROM INI_REAL WHERE gubun=8888 "
        Dim ADAP As New OleDbDataAdapter(SQL, conn)
        Dim DT As New DataTable
        Try
            ADAP.Fill(DT)
        Catch ex As Exception
            Return False
        End Try
        Dim i As Integer
        Dim ini_value As String
        Dim ini_gubun As Integer

        For i = 0 To DT.Rows.Count - 1
            ini_gubun = DT.Rows(i).Item("cfg")
            ini_value = util.NullToStr(DT.Rows(i).Item("DataS1"))

            ' Rows whose index lies outside 1..config.x계정최대인덱스 are ignored, which keeps the array
            ' writes in range.
            If ini_gubun >= 1 AndAlso ini_gubun <= config.x계정최대인덱스 Then
                ' In "수기" mode, accounts 1–10 and expense accounts keep columns 1–5 and their last
                ' character, with the new name placed between them.
                If Me.MAINWORK = "수기" Then
                    If ini_gubun >= 1 And ini_gubun <= 10 Then
                        GURARR(ini_gubun) = util.SUBS(GURARR(ini_gubun), 1, 5) & ini_value & util.drRIGHT(GURARR(ini_gubun), 1)
                    End If
                    If ILUTIL.is경비계정(ini_gubun) Then
                        ' The BIARR slot comes from BI계정변환, and the entry is rebuilt as that
                        ' number three wide plus "□" and the name. The other mode uses "~" as the
                        ' separator instead.
                        BIARR(ILUTIL.BI계정변환(ini_gubun, True)) = util.drSTR(ILUTIL.BI계정변환(ini_gubun, True), 3) & "□" & ini_value
                        GURARR(ini_gubun) = util.SUBS(GURARR(ini_gubun), 1, 5) & ini_value & util.drRIGHT(GURARR(ini_gubun), 1)
                    End If
                Else

                    If ILUTIL.is경비계정(ini_gubun) Then
                        BIARR(ILUTIL.BI계정변환(ini_gubun, True)) = util.drSTR(ILUTIL.BI계정변환(ini_gubun, True), 3) & "~" & ini_value
                    End If

                    ' With svCH_GURKIND 1, the whole entry is rebuilt as the index four wide, then
                    ' "□", the name and "□". This discards the previous columns, including column
                    ' 22.
                    If Me.svCH_GURKIND = 1 Then ' 계정별 순번
                        GURARR(ini_gubun) = util.drSTR(ini_gubun, 4) & "□" & ini_value & "□"

                    ElseIf GURSTR_Int2(ini_gubun, 22, 1) = "금" Or ini_gubun = 173 Or ini_gubun = 194 Then
                        If ILUTIL.is경비계정(ini_gubun) Then
                            BIARR(ILUTIL.BI계정변환(ini_gubun, True)) = util.drSTR(ILUTIL.BI계정변환(ini_gubun, True), 3) & "□" & util.prtSUBS(GURARR(ini_gubun), 6, 16)
                        End If

                    ElseIf GURSTR_Int2(ini_gubun, 22, 1) = "외" Then
                        ' Accounts marked "외" get the name fitted to eight characters in columns
                        ' 6–13, and everything from column 14 on is kept. That leaves the
                        ' column-22 marker in place.
                        GURARR(ini_gubun) = util.SUBS(GURARR(ini_gubun), 1, 5) & util.prtASPACE(ini_value, 8, " ") & util.prtSUBS(GURARR(ini_gubun), 14, 1000)
                    Else
                        ' Other accounts keep their five-character prefix and last character. A
                        ' name of a different length moves every column in between.
                        GURARR(ini_gubun) = util.SUBS(GURARR(ini_gubun), 1, 5) & ini_value & util.drRIGHT(GURARR(ini_gubun), 1)

                    End If
                End If

            End If
        Next

        Return True
    End Function

#End Region
    ''' <summary>
    ''' Loads every session setting, mostly through cfg숫자 followed by CInt. CInt rounds to the
    ''' nearest whole number with ties to even, so a stored 2.5 becomes 2.
    ''' </summary>
    Public Sub LoadCfg(Optional ByVal BEFORE로그인 As Boolean = False)

        If Me.MAINWORK = "수기" Then
            ' The option list given to ILUTIL.aComKind depends on MAINWORK, so MAINWORK must be
            ' set before this call.
            ILUTIL.aComKind = New String() {"선택", "세금계산서", "현금영수증0", "원장수기2", "원장수기3", "기타매출"}
        Else
            ILUTIL.aComKind = New String() {"선택", "세금계산서미매칭", "세금계산서", "신용카드", _
                                        "체크카드", "기명식", "무기명", "영수증", _
                                        "입력영수증", "무통장", "지로", "계약서", _
                                        "청구서발행", "현금영수증2", "현금영수증3", "직불카드", _
                                        "스마트복지", "선수입금", "인터넷", "", "기타매출"}
        End If

        ' These three are read before a단가처리법 because the second help list embeds cfgFPHANG1 and
        ' cfgFPHANG2.
        cfgFPHANG1 = cfgRead("FPHANG1")
        cfgFPHANG2 = cfgRead("FPHANG2")
        cfgFPHANG3 = cfgRead("FPHANG3")
        If Me.MAINWORK = "수기" Then
            a단가처리법 = New String() {" 1. 단가 원단위 처리법", " 단가를 소수점 원단위에서만 반올림하여 계산합니다.", _
                            " 예) 1200.5 --> 1201     1234.2345 --> 1234", _
                            " 영수증은 이 설정 작동하지 않습니다."}

        Else
            ' This text also calls SaName(), which reads cfgFSaName as it stands at this point.
            a단가처리법 = New String() {" 원단위 반올림", _
                            " " & cfgFPHANG1 & "단가,금액 불출력", " " & cfgFPHANG2 & "단가,금액 불출력", _
                            " 소수점이하 원단위에서 반올림하여 계산합니다.", " 예) 1200.5 --> 1201 ", _
                            " 예) 1234.2345 --> 1234", "  환경설정-기본환경(1) 변경시프로그램 처음부터 재시작 필요", _
                            " 전표입력, 출력, 거래명세서, 기타경비에 단가,금액이 출력됨.", _
                            "", "", "", "", "", "", "", "", "", "", "", "", "", _
                            " [세금계산서]출력이 다음과 같이 나옵니다.", _
                            " (세금계산서)  " & SaName() & " 소계01(또는 총계)", _
                            " 자세한 사항은 도움말을 참고하시기 바랍니다. ", " 원단위 환입(반올림) #12"}

        End If

        svCOMPANY = cfgRead("COMPANY")
        svCOMPNO = cfgRead("COMPANY_NO").Trim
        svCOMPTEL = cfgRead("COMPTEL")
        svCOMPZIP = cfgRead("COMPZIP")
        svCOMPJUSO = cfgRead("COMPJUSO")
        svCOMPMAN = cfgRead("COMPMAN")
        svCOMPFAX = cfgRead("COMPFAX")
        ' "[" is stripped from the stored department text before it is kept.
        SV부서 = util.STRT(cfgRead("COMP_BUSEO"), "[", "")
        SV담당 = util.STRT(cfgRead("COMP_BUSEO"), "[", "")
        svCOMPCELL = cfgRead("COMPCELL") '주소2로쓰임 2009
        svCOMPJUSO2 = cfgRead("COMPJUSO2")
        svCOMPUP = cfgRead("COMPUP")
        svCOMPJONG = cfgRead("COMPJONG")
        svCOMPB4 = cfgRead("COMP_B4")
        svCOMPB5 = cfgRead("COMP_B5")
        svCOMPB1 = cfgRead("COMP_B1") 'VAT비율
        svCOMPB2 = cfgRead("COMP_B2") 'VAT비율

        svMAC_PERMIT = cfg숫자("NANOMAC")
        svRCOMP = cfg숫자("RCOMP") '1이상이면 권한있는 경우 공급자 지정가능
        xxJIEA = 0
        ' A STARTYEAR missing or below 2000, including 0, falls back to the current year.
        svSTARTYEAR = CInt(cfg숫자("STARTYEAR"))
        If svSTARTYEAR < 2000 Then svSTARTYEAR = Today.Year
        ' The default passed to cfg숫자 only reaches ini.Read when no settings row matches. A stored
        ' 0 still arrives and is replaced on the next line, so FJIJOM and FJEJO end up as 2 in
        ' that case.
        svFJIJOM = CInt(cfg숫자("FJIJOM", 1))
        If svFJIJOM = 0 Then svFJIJOM = 2
        svFJEJO = CInt(cfg숫자("FJEJO", 1))
        If svFJEJO = 0 Then svFJEJO = 2
        svFACC = CInt(cfg숫자("FACC", 1))
        If svFACC = 0 Then svFACC = 1
        svFACC2 = CInt(cfg숫자("FACC2", 1))
        If svFACC2 = 0 Then svFACC2 = 1
        svFGANEE = CInt(cfg숫자("FGANEE", 3))
        If svFGANEE = 0 Then svFGANEE = 3
        ' The zero-to-default pattern gives FWONGA2, FPANVAT and FBANOL1–3 a value of 1 whenever
        ' the stored result is 0.
        svFWONGA2 = CInt(cfg숫자("FWONGA2", "0"))
        If svFWONGA2 = 0 Then svFWONGA2 = 1

        svILHIS = CInt(cfg숫자("ILHIS", "0"))

        svFPANVAT = CInt(cfg숫자("FPANVAT", 1))
        If svFPANVAT = 0 Then svFPANVAT = 1
        svFBANOL = CInt(cfg숫자("FBANOL", 1))
        If svFBANOL = 0 Then svFBANOL = 1
        svFBANOL2 = CInt(cfg숫자("FBANOL2", 1))
        If svFBANOL2 = 0 Then svFBANOL2 = 1
        svFBANOL3 = CInt(cfg숫자("FBANOL3", 1))
        If svFBANOL3 = 0 Then svFBANOL3 = 1
        '수기, 노출
        svFS_BALJU = CInt(cfg숫자("FS_BALJU", "0"))

        ' FBUGA stays Decimal without CInt, so fractional values survive.
        svFBUGA = cfg숫자("FBUGA")

        svFJIJAN = CInt(cfg숫자("FJIJAN", "0"))
        svFJEGO = CInt(cfg숫자("FJEGO", "0"))
        ' FJEGOGUM defaults to "1" only when the key is absent. A stored 0 is kept.
        svFJEGOGUM = CInt(cfg숫자("FJEGOGUM", "1"))

        svJUNNO = CInt(cfg숫자("JUNNO", "0"))


        svFWONGA = CInt(cfg숫자("fwonga", "0"))

        svMISU_MAX = CInt(cfg숫자("MISU_MAX", "0"))

        '2006.09.30  vip만
        If VIP유료(False) = False And svMISU_MAX >= 2 Then svMISU_MAX = 0

        ' SP_EDATE is kept only when it is exactly 10 characters long and falls between
        ' "2000-01-01" and today's DTOC4 text. Both checks are string comparisons, and any other
        ' value is cleared.
        svSP_EDATE = cfgRead("SP_EDATE")
        If svSP_EDATE.Length = 10 AndAlso svSP_EDATE >= "2000-01-01" AndAlso svSP_EDATE <= util.DTOC4(Today, False) Then
            Dim TEMA As Date = util.CTOD(svSP_EDATE)
            ' When the stored date equals today, the value is cleared and a critical message box
            ' is shown.
            If TEMA = Today Then
                svSP_EDATE = "" '2010.08.06
                MsgBox("프로그램 기간이 만료되었습니다", MsgBoxStyle.Critical)
            End If
        Else
            svSP_EDATE = ""
        End If

        Dim i As Integer
        ' Starts at 1, so slot 0 is left alone. For i=2 the keys read are RCOMPME2, RCOMPNE2,
        ' RCOMPCO2 and RCOMPTE2. cfgRead cuts keys to 10 characters, so indexes up to 999 stay
        ' distinct.
        For i = 1 To svRCOMPxx.GetUpperBound(0)
            svRCOMPxx(i) = util.STRT(cfgRead("RCOMPME" & i), "[", "") & "~" & util.STRT(cfgRead("RCOMPNE" & i), "[", "") & _
            "~" & util.STRT(cfgRead("RCOMPCO" & i), "[", "") & "~" & util.STRT(cfgRead("RCOMPTE" & i), "[", "")
        Next

        svHAJO_JAN = CInt(cfg숫자("HAJO_JAN"))
        svBANIB = CInt(cfg숫자("BANIB"))
        svCH_GURKIND = CInt(cfg숫자("CH_GURKIND"))
        svILGE_IG = CInt(cfg숫자("ILGE_IG"))
        svIG_OUTB = CInt(cfg숫자("IG_OUTB"))
        cfgFIG_OUTAB = CInt(cfg숫자("FIG_OUTAB"))
        svBANIB_SUN = CInt(cfg숫자("BANIB_SUN"))
        svFPILGE_IG = CInt(cfg숫자("FPILGE_IG"))
        svMINUSGUM = CInt(cfg숫자("MINUSGUM"))
        svJEJO_IB = CInt(cfg숫자("JEJO_IB"))

        Me.cfgFPIC_EA_PR = CInt(cfg숫자("FPIC_EA_PR"))
        svPIC_EA_PR = cfgRead("PIC_EA_PR")
        ' With FPIC_EA_PR 0, a PIC_EA_PR that has no "□" or whose numeric value is 0 is rebuilt
        ' from the current xxPICEA and xxPICPR, each padded to 30. Otherwise columns 1–30 and
        ' 31–60 are split back into those two fields.
        If cfgFPIC_EA_PR = 0 Then
            If util.drVAL(svPIC_EA_PR, True) = 0 Or util.drAT("□", svPIC_EA_PR, False) = 0 Then
                svPIC_EA_PR = util.ASPACE(xxPICEA, 30) & util.ASPACE(xxPICPR, 30)
            Else
                xxPICEA = util.SUBS(svPIC_EA_PR, 1, 30).Trim
                xxPICPR = util.SUBS(svPIC_EA_PR, 31, 30).Trim
            End If

        End If

        ' Defaults to 1. F특수업종 treats any value below 2 as having no special work type.
        cfgFWORK = CInt(cfg숫자("FFWORK", "1"))

        cfg지점고정코드 = CInt(cfg숫자("FJIJOM_LINK"))
        cfgFITEMCODE = CInt(cfg숫자("FITEMCODE"))
        ' Values outside 1..config.aFITEMCODE.Length become 3, for example a stored 0 or one past
        ' the end. The next three settings use the same rule over 1..8, so 9 also becomes 3.
        cfgFITEMCODE = CInt(IIf(cfgFITEMCODE < 1 Or cfgFITEMCODE > config.aFITEMCODE.Length, 3, cfgFITEMCODE))

        cfgFGURCODE = CInt(cfg숫자("FGURCODE"))
        cfgFGURCODE = CInt(IIf(cfgFGURCODE < 1 Or cfgFGURCODE > 8, 3, cfgFGURCODE))

        cfgFSACODE = CInt(cfg숫자("FSACODE"))
        cfgFSACODE = CInt(IIf(cfgFSACODE < 1 Or cfgFSACODE > 8, 3, cfgFSACODE))

        cfgFMEMCODE = CInt(cfg숫자("FMEMCODE"))
        cfgFMEMCODE = CInt(IIf(cfgFMEMCODE < 1 Or cfgFMEMCODE > 8, 3, cfgFMEMCODE))

        '상품분리를 사지점별로 설정하기 
        cfgITEM_JIIN = CInt(cfg숫자("ITEM_JIIN"))

        cfgFJUNINP18 = CInt(cfg숫자("FJUNINP18"))
        cfgFJUN_VAT = CInt(cfg숫자("FJUN_VAT"))

        cfgFJUNINP5 = CInt(cfg숫자("FJUNINP5"))
        cfgFJUNINP17 = CInt(cfg숫자("FJUNINP17"))
        cfgFJUNINP11 = CInt(cfg숫자("FJUNINP11"))
        cfgFCODE_JUNN = CInt(cfg숫자("FCODE_JUNN"))
        cfgFCODE_JUN2 = CInt(cfg숫자("FCODE_JUN2"))
        cfgFPR_CV = CInt(cfg숫자("FPR_CV"))
        cfgFJUN_GUM = CInt(cfg숫자("FJUN_GUM"))
        cfgFJUNINP4 = CInt(cfg숫자("FJUNINP4"))

        cfgPRIC_MT_JI = CInt(cfg숫자("PRIC_MT_JI"))

        cfgFCODE_HALI = CInt(cfg숫자("FCODE_HALI"))
        cfgFCODE_SUB = CInt(cfg숫자("FCODE_SUB"))
        cfgFCOD_SUB10 = CInt(cfg숫자("FCOD_SUB10"))
        cfgFCOD_SUB14 = CInt(cfg숫자("FCOD_SUB14"))
        cfgFCODE_HALPER = CInt(cfg숫자("FCODE_HALPER"))

        cfgFJUNINP2 = CInt(cfg숫자("FJUNINP2"))

        cfgFJUNINP10 = CInt(cfg숫자("FJUNINP10"))

        cfgPRICE_YEAR = CInt(cfg숫자("PRICE_YEAR"))

        cfgFVATREAD = CInt(cfg숫자("FVATREAD"))

        ' These three are forced to 0 whatever is stored.
        cfgFJUNLASTIB = 0
        cfgFJUNINP16 = 0
        cfgFJUNINP16A = 0

        ' Clamped to 10..2000, with low values jumping to 100 rather than 10. For example 0 or 5
        ' becomes 100, 2500 becomes 2000, and 300 is kept. EA_SEARCHM uses the same rule.
        cfgEA_RECENTM = CInt(cfg숫자("EA_RECENTM"))
        cfgEA_RECENTM = util.IntIF(cfgEA_RECENTM < 10, 100, cfgEA_RECENTM)
        cfgEA_RECENTM = util.IntIF(cfgEA_RECENTM > 2000, 2000, cfgEA_RECENTM)

        cfgEA_SEARCHM = CInt(cfg숫자("EA_SEARCHM"))
        cfgEA_SEARCHM = util.IntIF(cfgEA_SEARCHM < 10, 100, cfgEA_SEARCHM)
        cfgEA_SEARCHM = util.IntIF(cfgEA_SEARCHM > 2000, 2000, cfgEA_SEARCHM)

        ' Runs last, after xxJIEA was reset to 0 above.
        cfgF지점환경()
    End Sub
    '======================================================================OUTARR
    Public Sub cfgF지점환경()
        ' Reads OUTARR001–OUTARR300 and packs the positive values into OUTARR2 from index 1. If
        ' none is positive, OUTARR2 is left as it was. Example: positives only at 3 and 17 give
        ' OUTARR2(1)=OUTARR(3), OUTARR2(2)=OUTARR(17) and xxJIEA=17.
        Dim i As Integer
        Dim OCNT As Integer
        For i = 1 To 300
            ' The key is zero-padded to three digits, so i=7 reads "OUTARR007". At nine characters
            ' it survives the 10-character key cut.
            OUTARR(i) = cfg숫자("OUTARR" & util.STRZERO(i, 3))
            If OUTARR(i) > 0 Then
                OCNT = OCNT + 1
                ' ReDim Preserve grows the array by one per hit, so OUTARR2 ends with an upper
                ' bound equal to the count, and slot 0 is unused.
                ReDim Preserve OUTARR2(OCNT)
                OUTARR2(OCNT) = OUTARR(i)
            End If
        Next
        ' Scans from the top so the first hit is the highest index.
        For i = 300 To 1 Step -1
            If OUTARR(i) > 0 Then xxJIEA = i : Exit For
        Next
    End Sub

    ''' <summary>
    ''' Writes a setting to section "1" under the key cut to 10 characters and uppercased, then
    ''' returns the value as written.
    ''' </summary>
    Public Function cfg(ByVal cField As String, ByVal cWrite As String) As String
        cField = util.drLEFT(cField, 10)
        If ini Is Nothing Then ini = New Dr_ini_Web(iniPath)
        ' A value containing "/" raises a critical message box titled with the key, and then has
        ' "//" replaced. A single "/" passes through after the warning.
        If util.drAT("/", cWrite, False) > 0 Then
            MsgBox("원문확인" & cWrite, MsgBoxStyle.Critical, cField)
            cWrite = util.STRT(cWrite, "//", "")
        End If
        ini.WriteDS("1", cField.ToUpper, cWrite)
        Return cWrite
    End Function
    ''' <summary>
    ''' True when the key is in x개별환경리스트. An unsorted list can give a false negative.
    ''' </summary>
    Public Function is사용환경항목(ByVal cField As String) As Boolean
        If Me.x개별환경리스트.BinarySearch(cField) > -1 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Lookup order: the key is cut to 10 characters, "field~id" is tried first, then the bare
    ''' field in ini.dt, and finally ini.Read in section CONFIG with the default. A blank key
    ''' returns empty before ini is created.
    ''' </summary>
    Public Function cfgRead(ByVal cField As String, Optional ByVal cWriteDefault As String = "", Optional ByVal cID As String = "") As String
        If cField.Trim = "" Then Return ""
        If ini Is Nothing Then ini = New Dr_ini_Web(iniPath)

        cField = util.drLEFT(cField, 10)
        ' "전체" skips the per-user lookup, and an empty id means the logged-in xID. For example,
        ' field COMPANY with id U1 tries "COMPANY~U1" and then "COMPANY".
        If cID = "전체" Then
            cID = ""
        ElseIf cID = "" Then
            cID = xID
        End If
        If ini.dt.Rows.Count > 0 Then
            Dim ROWPOSI As Integer = -1
            If cID <> "" Then
                ROWPOSI = ini.dt.DefaultView.Find(cField & "~" & cID)
            End If
            If ROWPOSI = -1 Then ROWPOSI = ini.dt.DefaultView.Find(cField)
            If ROWPOSI > -1 Then
                Return util.NullToStr(ini.dt.DefaultView(ROWPOSI).Item("VALUE"))
            Else
                ' Only the ini.Read fallback uppercases the key. The ini.dt search uses the key as
                ' passed.
                Return ini.Read("CONFIG", cField.ToUpper, cWriteDefault)
            End If
        Else
            Return ini.Read("CONFIG", cField.ToUpper, cWriteDefault)
        End If

    End Function

    ''' <summary>
    ''' Numeric form of cfgRead. It converts the trimmed text with util.drVAL, returns 0 for a blank
    ''' key, and uses "0" as the default when the key is absent.
    ''' </summary>
    Public Function cfg숫자(ByVal cField As String, Optional ByVal cWriteDefault As String = "0", Optional ByVal cID As String = "") As Decimal
        If cField.Trim = "" Then Return 0
        If cID = "" Then cID = xID
        cField = util.drLEFT(cField, 10)
        Dim temo As Object = cfgRead(cField, cWriteDefault, cID).Trim

        Return util.drVAL(temo, True)
    End Function

    ''' <summary>
    ''' Fixed 40-character stamp: the date and time padded to 20, then the user id padded to 20.
    ''' </summary>
    Public Function TimeStamp()
        Return util.ASPACE(util.DTOC(Now, False, 0) & " " & Format(Now, "DATETIME:SS"), 20) & util.ASPACE(xID, 20)
    End Function
    ''' <summary>
    ''' True when p체크업종 belongs to the set of work types accepted under the current cfgFWORK, a set
    ''' that always contains 2 and cfgFWORK itself. Example: cfgFWORK 55 accepts 2, 55, 44, 47, 49
    ''' and 54, so 47 is True and 46 is False.
    ''' </summary>
    Public Function F특수업종(ByVal p체크업종 As Integer) As Boolean

        Dim xPASS As New ArrayList
        ' Work types below 2 also reset xVIP to 0 before returning False.
        If Me.cfgFWORK < 2 Then Me.xVIP = 0 : Return False
        xPASS.Add(2)
        Select Case cfgFWORK  '1원단위, 10원단위
            Case 46 : xPASS.Add(46) : xPASS.Add(49)
            Case 53 : xPASS.Add(53) : xPASS.Add(49)

            Case 55 : xPASS.Add(55) : xPASS.Add(44) : xPASS.Add(47)
                xPASS.Add(49) : xPASS.Add(54)

            Case 59 : xPASS.Add(59) : xPASS.Add(7)
            Case 24, 29
                xPASS.Add(24) : xPASS.Add(29)
            Case 44 : xPASS.Add(44) : xPASS.Add(46)
                xPASS.Add(47) : xPASS.Add(49) : xPASS.Add(54)
            Case Else : xPASS.Add(cfgFWORK)

        End Select

        ' The sets are one-directional. Type 44 accepts 46, but type 46 does not accept 44.
        If xPASS.IndexOf(p체크업종) > -1 Then Return True
        Return False

    End Function
    Public Function VIP유료(Optional ByVal is안내 As Boolean = False) As Boolean


        Return True


    End Function


    ''' <summary>
    ''' With svFPANVAT 2 the result is A+B. Any other value returns A alone, and LoadCfg never
    ''' leaves the setting at 0.
    ''' </summary>
    Public Function PANVAT(ByVal A As Decimal, ByVal B As Decimal) As Decimal
        If svFPANVAT = 2 Then
            Return A + B
        End If
        Return A
    End Function
    ''' <summary>
    ''' Signed balance effect of one entry by kind. Example: kind 4 with amount 1000 and VAT 100
    ''' gives -1100, kind 31 gives -1000, and unlisted kinds give 0. Kinds 24, 16 and 20 count only
    ''' under cfgFWORK 31 or svHAJO_JAN 1.
    ''' </summary>
    Public Function DAECHAF(ByVal MKIND As Integer, ByVal MDAECHE As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal
        '=============================================================잔액은 금액변환 
        DAECHAF = 0
        Select Case MKIND
            Case 3
                DAECHAF = MGUM + MVAT
            Case 4, 5, 8, 11, 30
                DAECHAF = -(MGUM + MVAT)
            Case 31
                DAECHAF = -MGUM
            Case 6, 9, 12, 28, 29
                DAECHAF = MGUM
            Case 24
                If cfgFWORK = 31 Then DAECHAF = MGUM + MVAT
            Case 16, 20
                If svHAJO_JAN = 1 Then DAECHAF = -(MGUM + MVAT)

        End Select
        ' Kinds 17, 18, 19 and 26 appear in no Case above, so this block alone sets them. Example:
        ' kind 17 with svFJIJAN 2, amount 1000 and VAT 100 gives 900.
        If MKIND = 17 And svFJIJAN = 2 Then
            DAECHAF = MGUM - MVAT
        ElseIf (MKIND = 18 Or MKIND = 26) And svFJIJAN = 2 Then
            DAECHAF = -(MGUM - MVAT)
        ElseIf MKIND = 19 And svFJIJAN <= 1 Then
            DAECHAF = (MGUM - MVAT)
        End If


    End Function

    ''' <summary>
    ''' Second balance column for an entry. Unlisted kinds give 0.
    ''' </summary>
    Public Function DAECHAF2(ByVal MKIND As Integer, ByVal MGUM As Decimal, ByVal MVAT As Decimal) As Decimal
        DAECHAF2 = 0
        Select Case MKIND
            Case 11 : DAECHAF2 = MGUM
            Case 12 : DAECHAF2 = -(MGUM + MVAT)
            Case 22 : DAECHAF2 = MGUM + MVAT
            Case 23 : DAECHAF2 = -(MGUM + MVAT)
            Case 28 : DAECHAF2 = -MGUM

            Case 31 : DAECHAF2 = MGUM
        End Select
        ' Kind 26 adds amount minus VAT only when svFJIJAN is 2.
        If MKIND = 26 And svFJIJAN = 2 Then
            DAECHAF2 = (MGUM - MVAT)
        End If

    End Function
    ''' <summary>
    ''' And binds tighter than Or. The index goes to GURARR without a bounds check, so an
    ''' out-of-range i throws. With a third argument other than "OVER", GURSTR_Int_Str returns the
    ''' text from column 1 on.
    ''' </summary>
    Public Function isCHA(ByVal i As Integer) As Boolean
        If (util.SUBS(GURARR(i), 1, 1) = "당" Or util.SUBS(GURARR(i), 1, 1) = "입" Or util.SUBS(GURARR(i), 1, 4) = "지급보") And Not (GURSTR_Int_Str(i, 1, "□") = "□") _
    Or util.SUBS(GURARR(i), 1, 1) = "상" And GURSTR_Int_Str(i, 1, "□") = " " Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Returns three stock deltas through ByRef for a movement kind, after first zeroing all three.
    ''' Example: kind 17 with 5 units gives MJEGO -5 and MJEGOJ 5. Kinds not listed leave all three
    ''' at zero.
    ''' </summary>
    Public Sub F재고가감(ByVal kind As Integer, ByVal ea As Decimal, ByRef MJEGO As Decimal, ByRef MJEGOJ As Decimal, ByRef MJEGOJ2 As Decimal) 'kind=1이면 비용, 2이면 출고

        MJEGO = 0 : MJEGOJ = 0 : MJEGOJ2 = 0
        If kind = 1 Or kind = 3 Then
            ' When svBANIB is 1, negative quantities on kinds 1 and 3 change nothing.
            If ea < 0 And svBANIB = 1 Then Exit Sub
            MJEGO = -ea

        ElseIf kind = 99 Then
            MJEGO = -ea

        ElseIf kind = 2 Or kind = 4 Or kind = 10 Or kind = 15 Or kind = 16 Then
            MJEGO = ea
        ElseIf kind = 17 Then
            MJEGO = -ea
            MJEGOJ = ea
        ElseIf kind = 18 Then
            MJEGO = ea
            MJEGOJ = -ea
        ElseIf kind = 20 Then

            MJEGOJ2 = ea

        ElseIf kind = 19 Or kind = 22 Or kind = 98 Then
            MJEGOJ = -ea
        ElseIf kind = 23 Or kind = 27 Then
            MJEGOJ = ea
        ElseIf kind = 26 Then
            MJEGOJ = -ea
            MJEGOJ2 = ea


        End If
    End Sub

    ''' <summary>
    ''' True when the item passes the current part filter. A partcode of -1 means read it from the
    ''' item.
    ''' </summary>
    Public Function PART_FOUND(ByVal itemcode As Integer, Optional ByVal partcode As Integer = -1) As Boolean
        Dim i As Integer
        ' An empty filter or "전체" accepts every item without reading the database.
        If Me.cfgFPART.Trim = "" Or Me.cfgFPART = "전체" Then Return True
        ' In "선택" mode, the item's PART code is compared with entries 1..config.max임시선택 of the
        ' temporary list, skipping zero entries.
        If Me.cfgFPART = "선택" Then
            If partcode = -1 Then
                partcode = ItemUT.ItemReadFast(Conn, "PART", itemcode, False, False)
            End If
            For i = 1 To config.max임시선택
                If config.PARTARR임시선택(i) > 0 AndAlso config.PARTARR임시선택(i) = partcode Then Return True
            Next
            Return False
        End If
        ' Otherwise the PART_DOWN code is read. Entries 1–50 of PARTARR are compared with that
        ' part code, and entries 51–80 with the item code itself.
        If partcode = -1 Then
            partcode = ItemUT.ItemReadFast(Conn, "PART_DOWN", itemcode, False, False)

        End If
        For i = 1 To 50
            If config.PARTARR(i) > 0 AndAlso config.PARTARR(i) = partcode Then Return True
        Next

        For i = 51 To 80
            If config.PARTARR(i) > 0 AndAlso config.PARTARR(i) = itemcode Then Return True
        Next
        Return False
    End Function

    '------------------------------------------------------------------------------------사지점 입력방식--------------------------------
    Public Function f숫자소트변환(ByVal TEM As Decimal, ByVal c포맷 As String)
        ' When FINTSORT is positive, or when drAT finds ",*" in the picture, the value comes back
        ' as TRA text with STAR "Y". Otherwise the Decimal itself is returned.
        If Me.cfg숫자("FINTSORT") > 0 OrElse util.drAT(",*", c포맷, False) > 0 Then
            Return TRA(TEM, c포맷, "Y")
        End If

        Return TEM

    End Function

    ''' <summary>
    ''' Account text with "!" and "~" removed and trailing spaces trimmed.
    ''' </summary>
    Public Function GURSTR(ByVal SEL As Integer) As String
        Dim tem As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""
        tem = GURARR(SEL)
        tem = util.STRT(tem, "!", "")
        tem = util.STRT(tem, "~", "").TrimEnd()
        Return tem

    End Function
    Public Function GURSTR_Int_Str(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As String) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""
        ' "OVER" returns the last SUBS_1 characters of the entry instead of a slice.
        If SUBS_2 = "OVER" Then Return Right(GURARR(SEL), SUBS_1)
        Return util.prtSUBS(GURARR(SEL), SUBS_1, 1000)
    End Function
    Public Function GURSTR_Int2(ByVal SEL As Integer, ByVal SUBS_1 As Integer, ByVal SUBS_2 As Integer) As String
        If SEL > GURARR.GetUpperBound(0) Or SEL < 1 Then Return ""
        Return util.prtSUBS(GURARR(SEL), SUBS_1, SUBS_2)
    End Function
    ''' <summary>
    ''' With ORI non-empty, the raw entry is returned with no bounds check. Otherwise the entry is
    ''' normalized to four characters plus 16 padded characters, and then SUBS_1/SUBS_2 slice it.
    ''' </summary>
    Public Function BISTR(ByVal SEL As Integer, Optional ByVal SUBS_1 As Integer = 0, Optional ByVal SUBS_2 As Integer = 0, Optional ByVal ORI As String = "") As String
        Dim tem As String
        If util.EMPTY(ORI) = False Then
            tem = BIARR(SEL)
        Else
            If SEL > BIARR.GetUpperBound(0) Or SEL < 1 Then
                tem = util.SPACE(10)
            Else
                ' An entry with nothing after column 4 becomes four spaces plus the index in three
                ' digits. For example, SEL 12 gives "    012", and an out-of-range SEL gives 10
                ' spaces.
                tem = util.StrIF(util.EMPTY(util.SUBS(BIARR(SEL), 5, 10000000)), util.SPACE(4) & util.STRZERO(SEL, 3), BIARR(SEL))
            End If
            ' "폐기" is removed from the text after column 4 before that text is padded to 16.
            tem = util.drLEFT(tem, 4) & util.ASPACE(util.STRT(util.SUBS(tem, 5, 10000000), "폐기", ""), 16)

        End If

        If SUBS_2 > 0 Then Return util.SUBS(tem, SUBS_1, SUBS_2)
        If SUBS_1 > 0 Then Return util.SUBS(tem, SUBS_1, 10000000)
        Return tem
    End Function
    ''' <summary>
    ''' Splits a quantity into a whole part and thousandths. Example: 12.345 gives TRA(12) and
    ''' TRA(345) joined by a space, 0.5 gives four spaces, a space and TRA(500), and 3 gives TRA(3)
    ''' plus five spaces.
    ''' </summary>
    Public Function JI_UP(ByVal MEA As Decimal) As String
        Dim TEMA As Decimal
        TEMA = MEA - Int(MEA)
        If MEA >= 1 And TEMA > 0 Then
            Return TRA(Int(MEA), "999,999,999", "N") & _
                        " " & TRA(TEMA * 1000, "999", "N")

        ElseIf MEA < 1 And TEMA > 0 Then
            Return util.SPACE(4) & " " & TRA(TEMA * 1000, "999", "N")

        End If
        Return TRA(Int(MEA), "999,999,999", "N") & " " & util.SPACE(4)
    End Function
    ''' <summary>
    ''' Formats a quantity as boxes and remainder. Example: box unit 12 and quantity 30 give 2 boxes
    ''' with remainder 6, built as drSTR(2,4)&amp;"-6/12 ".
    ''' </summary>
    Public Function Ea2Box(ByVal BoxUnit As Decimal, ByVal nEa As Decimal) As String
        Dim I As Integer
        Dim REMEA As Decimal
        ' A box unit of 0 gives 0 boxes, so the whole quantity becomes the remainder.
        If BoxUnit = 0 Then I = 0 Else I = Int(util.ABS(nEa) / BoxUnit)
        If nEa >= 0 Then
            REMEA = nEa - I * BoxUnit
            Return util.drSTR(I, 4) & "-" & TRA(REMEA, xxPICEA, "N").Trim & _
                     "/" & TRA(BoxUnit, xxPICEA, "N").Trim & " "
        Else
            ' Negative quantities are split by absolute value, and the output uses "□" and "-" as
            ' separators instead of "-" and "/".
            REMEA = util.ABS(nEa) - I * BoxUnit
            Return util.drSTR(-I, 4) & "□" & TRA(-REMEA, xxPICEA, "N").Trim & _
                     "-" & TRA(BoxUnit, xxPICEA, "N").Trim & " "
        End If


    End Function


    ''' <summary>
    ''' When svGUMSOSU is set, the picture is shifted left three characters and ends in "123".
    ''' Example: "999,999" becomes ",999123". A leading "1" left at the front is changed to "3".
    ''' </summary>
    Public Function GUMPIC(ByVal PIC As String) As String

        If Me.svGUMSOSU = 0 Then
            Return PIC
        End If
        Dim TEMO As String
        TEMO = Right(PIC & "123", util.LEN(PIC))
        If Left(TEMO, 1) = "1" Then TEMO = "3" & util.SUBS(TEMO, 2, 10000000)
        Return TEMO

    End Function

    ''' <summary>
    ''' Formats a number with util.TRANS, then rewrites the digits after the decimal point into
    ''' letter codes. Numbers formatted without a "." are returned unchanged.
    ''' </summary>
    Public Function TRA(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal STAR As String = "N") As String
        Dim REC As String
        Dim I_DAND As Integer
        Dim xxDEJ As String
        Dim RESULTA As String
        Dim DEJO As String
        Dim TEM1 As String

        Dim NUMLEN As Integer, i As Integer
        Dim TEM2 As String

        ' The cfgTRA_SPACE choices for zero take effect before any other formatting.
        If NUM = 0 Then
            If cfgTRA_SPACE = 1 Then
                Return util.RSPACE("0", PIC.Length)
            ElseIf cfgTRA_SPACE = 2 Then
                Return util.SPACE(PIC.Length)
            End If
        End If

        ' With STAR "Y", zero becomes a run of "0" the length of the picture.
        If STAR = "Y" And NUM = 0 Then Return util.REPL("0", util.LEN(PIC))
        TEM1 = util.TRANS(NUM, PIC)
        I_DAND = util.drAT(".", TEM1, False)
        If I_DAND = 0 Then Return (TEM1)

        ' A blank integer part gets its last character set to "0", so ".05" keeps a leading zero.
        ' STAR "Y" then turns the remaining spaces into zeros.
        DEJO = util.SUBS(TEM1, 1, I_DAND - 1)
        If DEJO.Trim = "" Then
            DEJO = util.SUBS(DEJO, 1, util.LEN(DEJO) - 1) & "0"
        End If
        If STAR = "Y" Then
            DEJO = util.STRT(DEJO, " ", "0")
        End If

        ' The decimal part includes the "." itself, which falls through unchanged. Example: "
        ' .05" gives "0.G5", because a "0" followed by a non-zero digit becomes "G". "  1.50"
        ' stays "1.50", because a trailing "0" is kept.
        xxDEJ = util.SUBS(TEM1, I_DAND, 10000000)
        RESULTA = ""
        NUMLEN = util.LEN(xxDEJ)
        cfgTRA_ZERO = 2
        For i = 1 To NUMLEN

            TEM2 = util.SUBS(xxDEJ, i, 1)
            ' A "9" becomes "8" when the text from that digit on has value 0, and "Q" otherwise.
            If TEM2 = "9" Then
                If cfgTRA_ZERO >= 1 And util.drVAL(util.SUBS(xxDEJ, i, 10000000), True) = 0 Then
                    RESULTA = RESULTA & "8"
                Else
                    RESULTA = RESULTA & "Q"
                End If
            ElseIf TEM2 = "0" Then
                If cfgTRA_ZERO <= 1 Then
                    RESULTA = RESULTA & "Z"
                ElseIf util.drVAL(util.SUBS(xxDEJ, i + 1, 10000000), True) > 0 Then
                    RESULTA = RESULTA & "G"
                Else
                    RESULTA = RESULTA & "0"
                End If
            Else
                RESULTA = RESULTA & util.SUBS(xxDEJ, i, 1)
            End If
        Next


        Return (DEJO & RESULTA).Trim


    End Function
    ''' <summary>
    ''' Like GUMPIC, but it pads with "999" and changes a leading "9" to "1". Example: "99,999"
    ''' becomes "199999", which is then formatted and trimmed.
    ''' </summary>
    Public Function TRG(ByVal NUM As Decimal, ByVal PIC As String, Optional ByVal STAR As String = "N") As String
        Dim TEMO As String
        If Me.svGUMSOSU = 0 Then Return TRA(NUM, PIC, STAR)

        TEMO = Right(PIC & "999", util.LEN(PIC))
        If Left(TEMO, 1) = "9" Then TEMO = "1" & util.SUBS(TEMO, 2, 10000000)
        Return TRA(NUM, TEMO, STAR).Trim

    End Function

    ''' <summary>
    ''' Clamps the requested day range to the first viewing period granted by flags 50–59, checked
    ''' in order, and to DayStart/DayLimit. It updates both days and years by reference and returns
    ''' a message, or empty text.
    ''' </summary>
    Public Function DemoCheck(ByRef mDay1 As String, ByRef mDay2 As String, ByRef mYear1 As Integer, ByRef mYear2 As Integer, Optional ByVal is범위경고 As Boolean = True) As String
        Dim Is경고범위 As Boolean = True
        Dim xDAYSTART As String
        ' With the whole-year flag, no period start is computed. A string compare against Nothing
        ' counts as empty text, so only the DayStart/DayLimit clamps apply.
        If ChkPass("해당년전체", 50) Then
            Is경고범위 = False
        ElseIf ChkPass("최근1년", 51) Then
            xDAYSTART = util.drLEFT(util.DTOC(Now.AddYears(-1), False, 0), 2) & "−01−01" '1년

        ElseIf ChkPass("최근1달", 52) Then
            xDAYSTART = util.drLEFT(util.DTOC(Now.AddMonths(-1), False, 0), 2) & "−01" '1달

        ElseIf ChkPass("당월", 53) Then
            xDAYSTART = util.drLEFT(util.DTOC(Now.AddMonths(-1), False, 0), 5) & "−01" '1달

        ElseIf ChkPass("직전30", 54) Then
            xDAYSTART = util.DTOC(Now.AddDays(-31), False, 0) '30일전

        ElseIf ChkPass("주간월", 55) Then
            xDAYSTART = util.drLEFT(util.DTOC(Now, False, 0), 5) & "−01" '달초

        ElseIf ChkPass("최근1주", 56) Then
            xDAYSTART = util.DTOC(Now.AddDays(-7), False, 0) '7일전

        ElseIf ChkPass("직전12", 57) Then
            xDAYSTART = util.DTOC(Now.AddDays(-3), False, 0)

        ElseIf ChkPass("전날", 58) Then
            xDAYSTART = util.DTOC(Now.AddDays(-1), False, 0) '하루전

        ElseIf ChkPass("현재", 59) Then
            xDAYSTART = util.DTOC(Now, False, 0)
        Else
            Return "웹어드민에서 열람기간을 변경해 주십시요"

        End If

        ' Days are compared as text, so this clamp relies on both strings using the same fixed
        ' layout.
        If mDay1 < xDAYSTART Then mDay1 = xDAYSTART
        ' YEAR4 widens the day to a four-digit year for comparison with the bounds. The bound text
        ' from its third character on then replaces the day.
        If util.YEAR4(mDay1) < DayStart Then mDay1 = util.SUBS(DayStart, 3, 10000000)
        If util.YEAR4(mDay1) > DayLimit Then mDay1 = util.SUBS(DayLimit, 3, 10000000)
        If util.YEAR4(mDay2) > DayLimit Then mDay2 = util.SUBS(DayLimit, 3, 10000000)

        ' The years are recomputed after clamping, so callers get the years of the adjusted days.
        mYear1 = util.CTOD(util.YEAR4(mDay1)).Year
        mYear2 = util.CTOD(util.YEAR4(mDay2)).Year

        ' Every branch except the whole-year one returns here, so the start-after-end check below
        ' only runs in the whole-year case.
        If Is경고범위 = True Then Return "일반┃열람가능기간은 " & util.DTOC4(CDate(mDay1), False) & " ∽ " & util.DTOC4(CDate(mDay2), False)
        ' Only reached in the whole-year case, when is범위경고 is on and the start lies after the end.
        If is범위경고 AndAlso mDay1 > mDay2 Then Return util.YEAR4(mDay1) & "년부터 " & util.YEAR4(mDay2) & "년까지 열람이 가능합니다."

        Return ""
    End Function

    '2012안드로이드 
    '2012보안  214, 215
    Public Function Session안드로이드(ByVal Session As System.Web.SessionState.HttpSessionState, ByVal server As System.Web.HttpServerUtility, ByVal Request As System.Web.HttpRequest, ByVal Response As System.Web.HttpResponse) As Boolean

        ' Marks one web user and copies login fields into session keys, which other pages read
        ' under these names.
        xWEB_Users = 1

        Session.Item("STARTCOMMIT") = "JSADMIN"
        Session.Item("UID") = xWEBID.ToUpper
        Session.Item("CONNSTR") = ConnStr
        Session.Item("JPASSWORD") = xID
        Session.Item("ASESNAME") = xID
        Session.Item("ASESPERMIT") = permit1

        ' The profile is parsed twice, once for the session and once for the fields. Example:
        ' "0001200034" gives branch 12 and staff 34.
        Session.Item("x지점고정") = util.drVAL(util.SUBS(profile, 1, 5), True)
        Session.Item("x사원고정") = util.drVAL(util.SUBS(profile, 6, 5), True)
        x지점고정 = util.drVAL(util.SUBS(profile, 1, 5), True)
        x사원고정 = util.drVAL(util.SUBS(profile, 6, 5), True)
        Dim x당사고정 As String = ConnStr
        x당사고정 = util.STRT(ConnStr, "당사고정연결명", "DRNET")


        ' Text cookies are encrypted with FEncry.F암호걸기. The two numeric cookies below are stored
        ' as plain numbers.
        Response.Cookies("회사연결명").Value = FEncry.F암호걸기(Session.Item("STARTCOMMIT").ToString, False)
        Response.Cookies("UID").Value = FEncry.F암호걸기(xWEBID.ToUpper, False)
        Response.Cookies("ASESNAME").Value = FEncry.F암호걸기(CStr(Session.Item("ASESNAME").ToUpper), False)
        Response.Cookies("ASES연결명").Value = FEncry.F암호걸기(ConnStr, False)
        Response.Cookies("x암호로그인").Value = FEncry.F암호걸기(CStr(Session.Item("JPASSWORD").ToUpper), False)
        Response.Cookies("x지점고정").Value = x지점고정
        Response.Cookies("x사원고정").Value = x사원고정

        ' Every cookie set here expires one day after now.
        Response.Cookies("회사연결명").Expires = Now.AddDays(1)
        Response.Cookies("UID").Expires = Now.AddDays(1)
        Response.Cookies("ASES연결명").Expires = Now.AddDays(1)
        Response.Cookies("ASESNAME").Expires = Now.AddDays(1)
        Response.Cookies("x지점고정").Expires = Now.AddDays(1)
        Response.Cookies("x사원고정").Expires = Now.AddDays(1)
        '2012-06-14
        Response.Cookies("x암호로그인").Expires = Now.AddDays(1)

        ' The session key BIZWEBCONNSTR holds the user count, which is 1 here, not a connection
        ' string.
        Session.Item("BIZWEBCONNSTR") = xWEB_Users
        Response.Cookies("SESSIONP").Value = FEncry.F암호걸기(Session.Item("ASESPERMIT").ToString, False)

        Response.Cookies("SESSIONP").Expires = Now.AddDays(1)
        Dim FM As String = Format(Now, "DTS")
        Response.Cookies("TIME").Value = FEncry.F암호걸기(FM, False)
        Response.Cookies("TIME").Expires = Now.AddDays(1)

    End Function

End Class
