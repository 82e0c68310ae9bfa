Imports System.IO.Ports
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports dz
Imports System.IO
Imports System.Management
Partial Module Initial

   ''' <summary>
   ''' Loads the saved company profile and program options into module-wide globals, reading text
   ''' with cfgRead and numbers with cfg숫자. Where a stored value is missing or out of range, it puts
   ''' in a default, and often writes that default back through cfg or svWrite. When BEFORE로그인 is
   ''' True it returns right after the company profile, so everything after that is loaded only on a
   ''' later full call. Options a non-paying install may not use are reset when VIP유료(False) is
   ''' False. The NET mode overrides are applied last, after all stored values are in. x초기화프로세스 is
   ''' overwritten with a short stage label as the load moves on.
   ''' </summary>
   Public Sub LoadCfg(Optional ByVal BEFORE로그인 As Boolean = False)
      ' When 시스템사용 is off nothing is read, and every global keeps whatever value it already held.
      If Not 시스템사용 Then Exit Sub
      ' The wait cursor is set back to Arrow only at the end of the full path.
      Cursor.Current = Cursors.WaitCursor
      x초기화프로세스 = "환경변수 zzz" & vbCr
      ' Three shared FarPoint text cell types are set up: single line without wrapping, multi-line
      ' with wrapping, and single line with wrapping, each capped at 65000 characters.
      util_Farpoint.TxtCellNoWordwrap.Multiline = False
      util_Farpoint.TxtCellNoWordwrap.WordWrap = False
      util_Farpoint.TxtCellNoWordwrap.MaxLength = 65000
      util_Farpoint.TxtCellWordwrap.Multiline = True
      util_Farpoint.TxtCellWordwrap.WordWrap = True
      util_Farpoint.TxtCellWordwrap.MaxLength = 65000
      util_Farpoint.TxtCellWordwrapNoMulti.Multiline = False
      util_Farpoint.TxtCellWordwrapNoMulti.WordWrap = True
      util_Farpoint.TxtCellWordwrapNoMulti.MaxLength = 65000
      util_Farpoint.TipApp.BackColor = Color.White
      ' The tip font is Gulim at 9 points, with GDI character set 129, the Hangul set.
      util_Farpoint.TipApp.Font = New Font("굴림", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      ' svSP_EDATE is kept only if it is exactly 10 characters long and falls, by plain string
      ' comparison, between "20070101" and the date DTOC4 makes from x가상시계. Any other value is
      ' cleared.
      svSP_EDATE = cfgRead("svSP_EDATE", "", "")
      If svSP_EDATE.Length = 10 AndAlso svSP_EDATE >= "20070101" AndAlso svSP_EDATE <= DTOC4(x가상시계, False) Then
         Dim d오늘 As Date = CTOD(svSP_EDATE)
         ' A stored date equal to the virtual clock is also cleared, and a critical message is
         ' shown.
         If d오늘 = x가상시계 Then
            svSP_EDATE = ""
            MsgBox("중첩접속 오류<100> : 시계 또는 약정일 이상", MsgBoxStyle.Critical)
         End If
      Else
         svSP_EDATE = ""
      End If

      ' An svTM_SERVER of 0 or 1 makes the virtual clock follow x서버시계. A value of 2 or more uses
      ' the local Now.
      svTM_SERVER = cfg숫자("svTM_SERVER", 0, "")
      If svTM_SERVER <= 1 Then
         x가상시계 = x서버시계
      Else
         x가상시계 = Now
      End If

      ' When x실행카운트 reads as 0, Make기본환경 runs before any other option is read.
      If cfg숫자("x실행카운트", 0, "") = 0 Then Make기본환경()
      x초기화프로세스 = "ZZZZ" & vbCr
      ' Each profile field is trimmed. Several are also copied into the matching sv데모실 fields.
      svCOMPANY = cfgRead("svCOMPANY", "", "").Trim : sv데모실상호 = svCOMPANY
      svCOMPNO = cfgRead("svCOMPNO", "", "").Trim : sv데모실사업번호 = svCOMPNO
      svCOMPTEL = cfgRead("svCOMPTEL", "", "").Trim : sv데모실전화 = svCOMPTEL
      svCOMPSN = cfgRead("svCOMPSN", "", "").Trim
      svCOMPVTSN = drVAL(cfgRead("svCOMPVTSN", "", ""), True)
      ' The stored svCOMPPROD is decrypted with FEncry.F암호풀기, and only its first four characters
      ' are kept.
      svCOMPPROD = drLEFT(FEncry.F암호풀기(cfgRead("svCOMPPROD", "", "")), 4)
      svCOMPZIP = cfgRead("svCOMPZIP", "", "").Trim
      svCOMPJUSO = cfgRead("svCOMPJUSO", "", "").Trim
      svCOMPMAN = cfgRead("svCOMPMAN", "", "").Trim : sv데모실대표자 = svCOMPMAN
      svCOMPFAX = cfgRead("svCOMPFAX", "", "").Trim
      sv데모실팩스 = svCOMPFAX
      SV부서 = STRT(cfgRead("SV부서", "", ""), Chr(9), "").Trim
      SV담당 = STRT(cfgRead("SV담당", "", ""), Chr(9), "").Trim
      svCOMPCELL = cfgRead("svCOMPCELL", "", "").Trim
      sv데모실휴대폰 = svCOMPCELL
      svCOMPJUSO2 = cfgRead("svCOMPJUSO2", "", "").Trim
      svCOMPUP = cfgRead("svCOMPUP", "", "").Trim
      svCOMPJONG = cfgRead("svCOMPJONG", "", "").Trim
      ' Before login only the profile is needed. The return here skips every later option, the fax
      ' start and the cursor reset.
      If BEFORE로그인 Then
         x초기화프로세스 = "업체거래년도 " & vbCr
         Exit Sub
      End If
      x초기화프로세스 = "카드종류 cfgFWORK : " & cfgFWORK & vbCr
      ' The global takes the stored value first. When KICCTest가능 is False only the stored copy is
      ' reset to 0, so the value just read still drives the branch below.
      cfgFWORK = cfg숫자("cfgFWORK", 0, "")
      If Not KICCTest가능 Then cfg("cfgFWORK", 0)
      MainUt.F특수업종초기화()

      ' With cfgFWORK above 1 and MainUt.F특수업종(2) true, xVIP becomes 2 and the fax side is
      ' prepared. Otherwise xVIP is 0.
      If cfgFWORK > 1 AndAlso MainUt.F특수업종(2) Then
         x특수업종검사 = False
         xVIP = 2
         Dim sP As String = F이지팩스실행폴더()
         ' The shortcut is started only when the OS is not win98, fax\fax.lnk exists under the
         ' folder from F이지팩스실행폴더, and xxNOFAX is not 1. A launch error is shown, and loading goes
         ' on.
         If OS() <> "win98" AndAlso File.Exists(sP & "fax\fax.lnk") AndAlso cfg숫자("xxNOFAX", 0, "") <> 1 Then
            Try : Process.Start(sP & "fax\fax.lnk")
            Catch ex As Exception
               MsgBox(ex.Message, MsgBoxStyle.Critical, sP & "exe")
            End Try
         End If
         ' Only while cfgFaxON is blank are the fax name and port copied into cfgFAX NAME and
         ' cfgFax포트. Any exception here is swallowed, so it never stops start-up.
         If (cfgRead("cfgFaxON", "", "")).Trim = "" Then
            Try
               Dim sFAX이름 As String = cfg팩스("fax2", 1, "", 문자.이지팩스)
               Dim sFAX포트 As String = cfg팩스("fax2fax포트", 2, "", 문자.이지팩스)
               svWrite("cfgFAX NAME", sFAX이름, False, "")
               svWrite("cfgFax포트", sFAX포트, False, "")
            Catch ex As Exception
            End Try
         End If
      Else
         xVIP = 0
      End If
      cfgFPIC_EA_PR = cfg숫자("cfgFPIC_EA_PR", 0, "")
      cfgMEMO_POP = cfg숫자("cfgMEMO_POP", 0, "")

      ' The four labels are read when cfgFPIC_EA_PR is 1 or svPIC_EA_PR is still empty.
      If cfgFPIC_EA_PR = 1 OrElse svPIC_EA_PR.TrimEnd = "" Then
         xxPICEA = cfgRead("xxPICEA", "0", "") : xxPICPR = cfgRead("xxPICPR", "0", "") : xxPIC부품 = cfgRead("xxPIC부품", "0", "") : xxPIC박스 = cfgRead("xxPIC박스", "0", "")
         ' If any one of the eight checks fails on any label, all four are reset together to their
         ' defaults and saved.
         If drVAL(xxPICEA, True) = 0 Or drVAL(xxPICPR, True) = 0 Or drVAL(xxPIC부품, True) = 0 Or drVAL(xxPIC박스, True) = 0 Or drAT("0", xxPICEA, False) = 0 Or drAT("0", xxPICPR, False) = 0 Or drAT("0", xxPIC부품, False) = 0 Or drAT("0", xxPIC박스, False) = 0 Then
            xxPICEA = "수량-" : xxPICPR = "공급-" : xxPIC부품 = "단위-" : xxPIC박스 = "부가-"
            cfg("xxPICEA", xxPICEA)
            cfg("xxPICPR", xxPICPR)
            cfg("xxPIC부품", xxPIC부품)
            cfg("xxPIC박스", xxPIC박스)
         End If
         ' The four labels are packed into fixed 30-character slots, 120 characters in all. The
         ' unpacking further down reads them back from offsets 1, 31, 61 and 91.
         svPIC_EA_PR = ASPACE(xxPICEA, 30) & ASPACE(xxPICPR, 30) & ASPACE(xxPIC부품, 30) & ASPACE(xxPIC박스, 30)
      End If

      cfgFPR_CV = cfg숫자("cfgFPR_CV", 0, "")
      cfg사원수수료입력 = cfg숫자("cfg사원수수료입력", 0, "")
      cfgFJUN_GUM = cfg숫자("cfgFJUN_GUM", 0, "")
      cfgFVATREAD = cfg숫자("cfgFVATREAD", 0, "")
      ' A cfgGUMSOSUOPTION below 1 is stored as 8.
      If cfg숫자("cfgGUMSOSUOPTION", 0, "") < 1 Then cfg("cfgGUMSOSUOPTION", 8)
      ' 원별 and 끝전 are touched only when their stored text is blank. Unless cfg숫자 then gives a
      ' value from 1 to aPrice8.Length, the option is stored as 6.
      If cfgRead("원별", "", "").Trim = "" Then
         If cfg숫자("원별", 0, "") >= 1 AndAlso cfg숫자("원별", 0, "") <= aPrice8.Length Then cfg("원별", cfgRead("원별", "", "")) Else cfg("원별", 6)
      End If
      If cfgRead("끝전", "", "").Trim = "" Then
         If cfg숫자("끝전", 0, "") >= 1 AndAlso cfg숫자("끝전", 0, "") <= aPrice8.Length Then cfg("끝전", cfgRead("끝전", "", "")) Else cfg("끝전", 6)
      End If
      ' Each rounding index must fall within its own table: puls원별 within aPrice8, puls원별1 within
      ' aPrice10 and puls원별2 within aPrice14. For example, a stored 0 for puls원별 becomes 2, and
      ' the other two fall back to 6.
      If cfg숫자("puls원별", 0, "") < 1 Or cfg숫자("puls원별", 0, "") > aPrice8.Length Then cfg("puls원별", 2)
      If cfg숫자("puls원별1", 0, "") < 1 Or cfg숫자("puls원별1", 0, "") > aPrice10.Length Then cfg("puls원별1", 6)
      If cfg숫자("puls원별2", 0, "") < 1 Or cfg숫자("puls원별2", 0, "") > aPrice14.Length Then cfg("puls원별2", 6)

      cfgFJUNINP2 = cfg숫자("cfgFJUNINP2", 0, "")
      cfgFJUNINP4 = cfg숫자("cfgFJUNINP4", 0, "")
      cfgPRIC_MT_JI = cfg숫자("cfgPRIC_MT_JI", 0, "")
      cfgFARROW_MOV = cfg숫자("cfgFARROW_MOV", 0, "")
      cfgPOS_ITEMEA = cfg숫자("cfgPOS_ITEMEA", 0, "")
      cfgFIG_OUTAB = cfg숫자("cfgFIG_OUTAB", 0, "")
      ' Without paid status, a cfgFIG_OUTAB of 1 or more is set to 0 in memory only. The stored
      ' value is left as it was.
      If Not VIP유료(False) AndAlso cfgFIG_OUTAB >= 1 Then cfgFIG_OUTAB = 0

      cfgGPR_CKIND = cfg숫자("cfgGPR_CKIND", 0, "")
      cfgFJUNINP8 = cfg숫자("cfgFJUNINP8", 0, "")
      cfgFJUNINP10 = cfg숫자("cfgFJUNINP10", 0, "")

      cfgFJUNINP11 = cfg숫자("cfgFJUNINP11", 0, "")
      ' The same in-memory reset applies to cfgFJUNINP11, and to cfgFJUNINP12 below, once either
      ' is 3 or more.
      If Not VIP유료(False) AndAlso cfgFJUNINP11 >= 3 Then cfgFJUNINP11 = 0

      cfgFJUNINP12 = cfg숫자("cfgFJUNINP12", 0, "")
      If Not VIP유료(False) AndAlso cfgFJUNINP12 >= 3 Then cfgFJUNINP12 = 0

      cfgFJUNINP14 = cfg숫자("cfgFJUNINP14", 0, "")
      cfgFJUNINP16 = cfg숫자("cfgFJUNINP16", 0, "")
      cfgFJUNINP16A = cfg숫자("cfgFJUNINP16A", 0, "")
      cfgFJUNINP17 = cfg숫자("cfgFJUNINP17", 0, "")
      cfgFJUNINP18 = cfg숫자("cfgFJUNINP18", 0, "")
      cfgFITEMCODE = cfg숫자("cfgFITEMCODE", 0, "")
      ' Out-of-range code lengths fall back in memory only. cfgFITEMCODE outside 1 to
      ' aFITEMCODE.Length becomes 16; cfgFGURCODE, cfgFSACODE and cfgFMEMCODE outside 1 to 8
      ' become 5; cfgFACCODE outside 1 to 3 becomes 3.
      cfgFITEMCODE = IIf(cfgFITEMCODE < 1 Or cfgFITEMCODE > aFITEMCODE.Length, 16, cfgFITEMCODE)
      cfgFGURCODE = cfg숫자("cfgFGURCODE", 0, "")
      cfgFGURCODE = IIf(cfgFGURCODE < 1 Or cfgFGURCODE > 8, 5, cfgFGURCODE)
      cfgFSACODE = cfg숫자("cfgFSACODE", 0, "")
      cfgFSACODE = IIf(cfgFSACODE < 1 Or cfgFSACODE > 8, 5, cfgFSACODE)
      cfgFMEMCODE = cfg숫자("cfgFMEMCODE", 0, "")
      cfgFMEMCODE = IIf(cfgFMEMCODE < 1 Or cfgFMEMCODE > 8, 5, cfgFMEMCODE)
      cfgFPJAN = cfg숫자("cfgFPJAN", 0, "")
      cfgSOBIGA = cfg숫자("cfgSOBIGA", 0, "")
      cfgFACCODE = cfg숫자("cfgFACCODE", 0, "")
      cfgFACCODE = IIf(cfgFACCODE < 1 Or cfgFACCODE > 3, 3, cfgFACCODE)
      cfgFG_CD_MENU = cfg숫자("cfgFG_CD_MENU", 0, "")
      cfgFS_CD_MENU = cfg숫자("cfgFS_CD_MENU", 0, "")
      cfgITEMMENU = cfg숫자("cfgITEMMENU", 0, "")
      cfgFCODE_JUNN = cfg숫자("cfgFCODE_JUNN", 0, "")
      cfgFCODE_JUN2 = cfg숫자("cfgFCODE_JUN2", 0, "")
      cfgFGONGGUB = cfg숫자("cfgFGONGGUB", 0, "")
      cfgFORMDIRECT = cfg숫자("cfgFORMDIRECT", 0, "")
      cfgCONWIN_GPR = cfg숫자("cfgCONWIN_GPR", 0, "")
      cfgFGUR_START = cfg숫자("cfgFGUR_START", 0, "")
      cfgFITEM_STAR = cfg숫자("cfgFITEM_STAR", 0, "")
      cfgQNA = cfg숫자("cfgQNA", 0, "")
      cfgFCOLOR = cfg숫자("cfgFCOLOR", 0, "")
      cfgFPGDATE = cfg숫자("cfgFPGDATE", 0, "")
      cfgPRICE_YEAR = cfg숫자("cfgPRICE_YEAR", 0, "")              '단가내역을 년도기준으로 관리
      cfgGITEM_EXT = cfg숫자("cfgGITEM_EXT", 0, "")              '상품명 확장 유무
      cfgEMPTYENTER = cfg숫자("cfgEMPTYENTER", 0, "")              '빈행엔터세팅
      cfgDANGA_PR = cfg숫자("cfgDANGA_PR", 0, "")
      cfgSEITEMGYU = cfg숫자("cfgSEITEMGYU", 0, "")
      cfgFGUPLN = cfg숫자("cfgFGUPLN", 0, "")
      cfgFGLEFT = cfg숫자("cfgFGLEFT", 0, "")
      ' The stored value is kept only if it is 20 or more. For example, a stored 0 or 15 becomes
      ' 75.
      cfgFDOJBIG = cfg숫자("cfgFDOJBIG", 75, "") : If cfgFDOJBIG < 20 Then cfgFDOJBIG = 75
      cfgTRA_ZERO = cfg숫자("cfgTRA_ZERO", 0, "")
      cfgTRA_SPACE = cfg숫자("cfgTRA_SPACE", 0, "")
      cfgPOSVAT = cfg숫자("cfgPOSVAT", 0, "") '설정관리 POS 연동 부가세 설정 값
      cfgPRINT_PR = cfg숫자("cfgPRINT_PR", 0, "")
      cfgKSINIT = cfg숫자("cfgKSINIT", 0, "")
      cfgEST_CENTER = cfg숫자("cfgEST_CENTER", 0, "")
      cfgPR_CENTER = cfg숫자("cfgPR_CENTER", 0, "")
      cfgGPR_LEFT = cfg숫자("cfgGPR_LEFT", 0, "")           '인쇄영역위치조정
      cfgSPR_LEFT = cfg숫자("cfgSPR_LEFT", 0, "")
      cfgGPAGESOGE = cfg숫자("cfgGPAGESOGE", 0, "")
      cfgFJUNLASTIB = cfg숫자("cfgFJUNLASTIB", 0, "")
      cfgENTRYSET = cfg숫자("cfgENTRYSET", 0, "")        '첫번째row위치
      cfgJPR_EA = cfg숫자("cfgJPR_EA", 0, "") '입력화면상의 수량/공급가 위치
      cfgFHAN_ON1 = cfg숫자("cfgFHAN_ON1", 0, "") '인쇄영역한글
      cfgFHAN_ON2 = cfg숫자("cfgFHAN_ON2", 0, "") '인쇄영역한글
      cfgFHAN_ON3 = cfg숫자("cfgFHAN_ON3", 0, "") '인쇄영역한글
      cfgGPR_YONGSU = cfg숫자("cfgGPR_YONGSU", 0, "") '용지종류
      cfgFITEM_PR_G = cfg숫자("cfgFITEM_PR_G", 0, "")
      cfg전체찾기 = cfg숫자("cfg전체찾기", 0, "")
      cfg최근거래일 = cfg숫자("cfg최근거래일", 0, "")
      cfg단위컬럼 = cfg숫자("cfg단위컬럼", 0, "")
      cfg영업란고정 = cfg숫자("cfg영업란고정", 0, "")
      cfg영업고정코드 = cfg숫자("cfg영업고정코드", 0, "")
      cfg지점고정 = cfg숫자("cfg지점고정", 0, "")
      cfg지점고정코드 = cfg숫자("cfg지점고정코드", 0, "")
      cfgFGUR_SA = cfg숫자("cfgFGUR_SA", 0, "")
      cfgFGURJI_SA = cfg숫자("cfgFGURJI_SA", 0, "")
      cfgJUNPO_REP = cfg숫자("cfgJUNPO_REP", 0, "")
      cfgPR_PART = cfg숫자("cfgPR_PART", 0, "")
      cfgDISP_DATE = cfg숫자("cfgDISP_DATE", 0, "")
      cfgGRP_DANWI = cfg숫자("cfgGRP_DANWI", 0, "")           '그룹화의 단위유무
      cfgGRP_BOXEA2 = cfg숫자("cfgGRP_BOXEA2", 0, "")       '그룹화된 상태의 박스수량의 의미
      cfgFJUNINP = cfg숫자("cfgFJUNINP", 0, "")
      cfgFJUNINP3 = cfg숫자("cfgFJUNINP3", 0, "")
      cfgFJUNINP5 = cfg숫자("cfgFJUNINP5", 0, "")
      cfgLOGOUT_MIN = cfg숫자("cfgLOGOUT_MIN", 0, "")
      cfgFJUN_VAT = cfg숫자("cfgFJUN_VAT", 0, "")
      cfgFJUNINP19 = cfg숫자("cfgFJUNINP19", 0, "")
      cfgBI_CUST = cfg숫자("cfgBI_CUST", 0, "")
      cfgBI_VAT = cfg숫자("cfgBI_VAT", 0, "")
      ' The user's colours are loaded through myColor before the three background colour strings
      ' are read.
      Dim 내색상 As New myColor : 내색상.F사용자컬러읽기("") : xis색상변경 = True
      cfgFCOMPB1 = cfgRead("cfgFCOMPB1", "", "") '약정 거래처 배경색
      cfgFCOMPB2 = cfgRead("cfgFCOMPB2", "", "") '일반 거래처 배경색
      cfgFCOMPB3 = cfgRead("cfgFCOMPB3", "", "") '전환 거래처 배경색
      cfg거래처조회환경 = cfgRead("cfg거래처조회환경", "", "")
      cfg사원조회환경 = cfgRead("cfg사원조회환경", "", "")
      cfg명함조회환경 = cfgRead("cfg명함조회환경", "", "")
      cfgFPART = cfgRead("cfgFPART", "", "")
      cfgFSaName = cfgRead("cfgFSaName", "", "")

      cfgFPDO1 = cfgRead("cfgFPDO1", "", "")
      cfgFPDO2 = cfgRead("cfgFPDO2", "", "")
      cfgFPDO3 = cfgRead("cfgFPDO3", "", "")
      cfgFPDO4 = cfgRead("cfgFPDO4", "", "")
      cfgFPDO5 = cfgRead("cfgFPDO5", "", "")
      cfgFORROW_EMP = cfgRead("cfgFORROW_EMP", "", "")

      cfgFPHANG1 = cfgRead("cfgFPHANG1", "", "")
      cfgFPHANG2 = cfgRead("cfgFPHANG2", "", "")
      cfgFPHANG3 = cfgRead("cfgFPHANG3", "", "")

      ' The price-method list has four entries in NET mode and 26 otherwise. Entries two and three
      ' start with cfgFPHANG1 and cfgFPHANG2, so those two must be read before the list is built.
      If MAINWORK = "NET" Then
         a단가처리법 = New String() {"기본단가         입력단가만 사용합니다", "마지막공급단가  마지막구매일의 매출단가 를 사용합니다", "자재단가         자재관리의 단가로 세팅합니다", "상품단가         상품관리의 단가로 세팅합니다"}
      Else
         a단가처리법 = New String() {"기본단가         입력단가만 사용합니다", cfgFPHANG1 & "   거래처별/상품별로 최종거래처단가를 사용합니다", cfgFPHANG2 & "   거래처별/상품별로 최종공급단가를 사용합니다", cfgFPHANG3 & "   거래처별/상품별로 최종매출단가를 사용합니다", "자재단가         자재관리의 단가로 세팅합니다", "상품단가         상품관리의 단가로 세팅합니다", "사원관리매입단가 사원관리의 매입단가를 사용합니다", "사원관리공급단가 사원관리의 공급단가를 사용합니다", "사원관리매출단가 사원관리의 매출단가를 사용합니다", "거래처관리단가   거래처관리의 단가표를 사용합니다", "거래처관리매출1   거래처관리의 단가표를 사용합니다", "거래처관리매출2   거래처관리의 단가표를 사용합니다", "거래처관리매출3   거래처관리의 단가표를 사용합니다", "거래처관리매출4   거래처관리의 단가표를 사용합니다", "거래처관리매출5   거래처관리의 단가표를 사용합니다", "*** 원가/마진 계산 기준 ***", "원가 계산할 때  매입단가", "원가 계산할 때  공급단가", "원가 계산할 때  매출단가", "마진금액/마진율 계산방법은 사용자 임의 지정가능", "", "", SaName(""), "", "", ""}
      End If
      Dim i As Integer
      ' Blank or 미사용 leaves team handling alone. For 팀별운영, cfgFPARTTAB holds up to 150 team
      ' numbers in five-character slots; slot 3, for example, is characters 11 to 15.
      If cfgFPART.Trim = "" Or cfgFPART = "미사용" Then
      ElseIf cfgFPART = "팀별운영" Then
         Dim sX As String = cfgRead("cfgFPARTTAB", "", "")
         Dim is빈팀 As Boolean = True
         If sX = "" Then
         Else
            For i = 1 To 150
               PARTARR임시선택(i) = Val(SUBS(sX, (i - 1) * 5 + 1, 5))
               If PARTARR임시선택(i) > 0 Then is빈팀 = False
            Next
         End If
         ' An empty table, or one with no slot above 0, stores 칼라팀 and switches cfgFPART to 전체.
         If is빈팀 Then cfg("cfgFPARTTAB", "칼라팀") : cfgFPART = "전체"
      End If
      ' While cfgZIK_SA reads 0, it is stored as 1 and cfgFPART is forced to 전체, overriding the
      ' team choice made just above.
      If cfg숫자("cfgZIK_SA", 0, "") = 0 Then cfg("cfgZIK_SA", 1) : cfgFPART = "전체"
      ' NET mode forces these entry options whatever was stored. So cfgFPART is always 마진 in NET
      ' mode.
      If MAINWORK = "NET" Then
         cfgFJUNINP2 = 1 : cfgFJUNINP3 = 1 : cfgFJUNINP4 = 4 : cfgFJUNINP17 = 1
         cfgFJUN_GUM = 1 : cfgFPART = "마진" : cfgFPGDATE = 1
      End If

      x초기화프로세스 = "스프매드초기선언 "
      xxJIEA = 0
      ' These two pass xID as the third argument, where every other read here passes an empty
      ' string.
      svID최근공개팝업 = cfg숫자("svID최근공개팝업", 0, xID)
      svID최근긴급메모 = cfg숫자("svID최근긴급메모", 0, xID)
      ' Without a server date, svTODATE comes from the saved value, falling back to today on the
      ' virtual clock. With one, the server date wins, and it is written back only when it differs
      ' from the saved value.
      If Date서버 = "" Then
         svTODATE = cfgRead("svTODATE", "", "")
         If svTODATE = "" Then svTODATE = DTOC4(x가상시계, False)
      Else
         If Date서버 <> cfgRead("svTODATE", "", "") Then
            svWrite("svTODATE", Date서버, False, "")
         End If
         svTODATE = Date서버
      End If
      svSTARTYEAR = cfg숫자("svSTARTYEAR", 0, "")
      ' A start year below 2000, including a missing one read as 0, becomes the virtual clock's
      ' year.
      If svSTARTYEAR < 2000 Then svSTARTYEAR = x가상시계.Year
      svKEYSN = cfgRead("svKEYSN", "", "")
      ' From here, a 0 for these settings is treated as unset and replaced: svFJIJOM and svFJEJO
      ' with 2, svFACC_JEGO and svFGANEE with 3, and the others with 1.
      svFJIJOM = cfg숫자("svFJIJOM", 1, "")
      If svFJIJOM = 0 Then svFJIJOM = 2
      svFJEJO = cfg숫자("svFJEJO", 1, "")
      If svFJEJO = 0 Then svFJEJO = 2
      svFACC = cfg숫자("svFACC", 1, "")
      If svFACC = 0 Then svFACC = 1
      svFACC_JEGO = cfg숫자("svFACC_JEGO", 0, "")
      If svFACC_JEGO = 0 Then svFACC_JEGO = 3
      svFACC2 = cfg숫자("svFACC2", 1, "")
      If svFACC2 = 0 Then svFACC2 = 1
      svHAJO_JAN = cfg숫자("svHAJO_JAN", 0, "")
      svGUMSOSU = cfg숫자("svGUMSOSU", 0, "")
      svFSONMAE = cfg숫자("svFSONMAE", 0, "")
      svBANIB = cfg숫자("svBANIB", 0, "")
      svBANIB_SUN = cfg숫자("svBANIB_SUN", 0, "")
      svFGANEE = cfg숫자("svFGANEE", 3, "")
      If svFGANEE = 0 Then svFGANEE = 3
      svFWONGA2 = cfg숫자("svFWONGA2", 0, "")
      If svFWONGA2 = 0 Then svFWONGA2 = 1
      svFPANVAT = cfg숫자("svFPANVAT", 1, "")
      If svFPANVAT = 0 Then svFPANVAT = 1
      svFBANOL = cfg숫자("svFBANOL", 1, "")
      If svFBANOL = 0 Then svFBANOL = 1
      svFBANOL2 = cfg숫자("svFBANOL2", 1, "")
      If svFBANOL2 = 0 Then svFBANOL2 = 1
      svFBANOL3 = cfg숫자("svFBANOL3", 1, "")
      If svFBANOL3 = 0 Then svFBANOL3 = 1
      svFS_BALJU = cfg숫자("svFS_BALJU", 0, "")
      svFBUGA = cfg숫자("svFBUGA", 0, "")
      svFJIJAN = cfg숫자("svFJIJAN", 0, "")
      svFJEGO = cfg숫자("svFJEGO", 0, "")
      svCH_GURKIND = cfg숫자("svCH_GURKIND", 0, "")
      svJEJO_IB = cfg숫자("svJEJO_IB", 0, "")
      svFJEGOGUM = cfg숫자("svFJEGOGUM", 0, "")
      svDAY_OVER = cfg숫자("svDAY_OVER", 0, "")
      svIG_OUTB = cfg숫자("svIG_OUTB", 0, "")
      svJUNNO = cfg숫자("svJUNNO", 0, "")
      svFWONGA = cfg숫자("svFWONGA", 0, "")
      svILGE_IG = cfg숫자("svILGE_IG", 0, "")
      svILHIS = cfg숫자("svILHIS", 0, "")
      svMINUSGUM = cfg숫자("svMINUSGUM", 0, "")
      svMISU_MAX = cfg숫자("svMISU_MAX", 0, "")
      ' Without paid status, an svMISU_MAX of 2 or more is cleared in memory. Because And is used,
      ' both sides are always evaluated.
      If Not VIP유료(False) And svMISU_MAX >= 2 Then svMISU_MAX = 0
      svED_GURMAN = cfg숫자("svED_GURMAN", 0, "")
      svFEA_EDIT = cfg숫자("svFEA_EDIT", 0, "")
      svFGR_EDIT = cfg숫자("svFGR_EDIT", 0, "")
      svCOMPB1 = cfgRead("svCOMPB1", "", "")
      svCOMPB2 = cfgRead("svCOMPB2", "", "")
      svCOMPB3 = cfgRead("svCOMPB3", "", "")
      svCOMPB4 = cfgRead("svCOMPB4", "", "")
      svCOMPB5 = cfgRead("svCOMPB5", "", "")
      svCOMPENG = cfgRead("svCOMPENG", "", "")
      svCOMPJUSO2 = cfgRead("svCOMPJUSO2", "", "")
      sv서비스상호 = cfgRead("sv서비스상호", "", "")
      sv서비스전화 = cfgRead("sv서비스전화", "", "")
      svMAC_PERMIT = cfg숫자("svMAC_PERMIT", 0, "")
      svRCOMP = cfg숫자("svRCOMP", 0, "")

      ' Slots 1 to the upper bound are filled, and slot 0 is never set here. Each slot joins four
      ' stored strings with Chr(9) separators.
      For i = 1 To svRCOMPxx.GetUpperBound(0)
         svRCOMPxx(i) = STRT(cfgRead("svRCOMPx" & i, "", ""), Chr(9), "") & Chr(9) & STRT(cfgRead("svRCOMPxPRT" & i, "", ""), Chr(9), "") & Chr(9) & STRT(cfgRead("svRCOMPxFIL" & i, "", ""), Chr(9), "") & Chr(9) & STRT(cfgRead("" & i, "", ""), Chr(9), "")
      Next

      ' The saved string replaces the one built earlier in this call. When cfgFPIC_EA_PR is 0 it
      ' is either rebuilt from the current labels and saved, or cut back into the four labels.
      svPIC_EA_PR = cfgRead("svPIC_EA_PR", "", "")
      If cfgFPIC_EA_PR = 0 Then
         If drVAL(svPIC_EA_PR, True) = 0 Or drAT("0", svPIC_EA_PR, False) = 0 Then
            svPIC_EA_PR = ASPACE(xxPICEA, 30) & ASPACE(xxPICPR, 30) & ASPACE(xxPIC부품, 30) & ASPACE(xxPIC박스, 30)
            svWrite("svPIC_EA_PR", svPIC_EA_PR, False, "")
         Else
            xxPICEA = SUBS(svPIC_EA_PR, 1, 30).Trim
            xxPICPR = SUBS(svPIC_EA_PR, 31, 30).Trim
            xxPIC부품 = SUBS(svPIC_EA_PR, 61, 30).Trim
            xxPIC박스 = SUBS(svPIC_EA_PR, 91, 30).Trim
            ' Blank 부품 and 박스 slots fall back to 단위 and 부가세. A blank 수량 or 공급 slot stays blank.
            If xxPIC부품.Length = 0 Then xxPIC부품 = "단위"
            If xxPIC박스.Length = 0 Then xxPIC박스 = "부가세"
         End If
      End If
      ' The string is rebuilt on every path, so it always matches the labels in memory. This
      ' rebuilt copy is not saved.
      svPIC_EA_PR = ASPACE(xxPICEA, 30) & ASPACE(xxPICPR, 30) & ASPACE(xxPIC부품, 30) & ASPACE(xxPIC박스, 30)

      svDBTIMER = cfg숫자("svDBTIMER", 0, "")
      ' The branch settings and the multi-connection setup run only after all the options above
      ' are in memory.
      cfgF지점환경()
      Call MainUt.F멀티커넥션()

      ' The NET overrides come last, so they beat both stored values and the zero fallbacks above.
      ' For example, svFJEGOGUM is 4 and svFPANVAT is 2 in NET mode, whatever was saved.
      If MAINWORK = "NET" Then
         svGUMSOSU = 0 : svFJEGOGUM = 4 : svFWONGA2 = 1 : svFJEJO = 2 : svFJIJOM = 2 : svFACC = 1 : svFACC2 = 1 : svFPANVAT = 2 : svFS_BALJU = 0
      End If
      Cursor.Current = Cursors.Arrow
      x초기화프로세스 = "환경변수 ZZZ로그인서버(전체)  " & vbCr
   End Sub
End Module
