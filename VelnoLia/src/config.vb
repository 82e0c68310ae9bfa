Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Threading

''' <summary>
''' Holds process-wide state as public module fields: connection strings, server clock copies,
''' permission text, option indexes and lookup tables, plus helpers for demo date windows and menu
''' permission checks. Because it is a VB Module, each member exists once per process and is
''' reachable without qualification, so a value written by one form or thread is exactly what every
''' other caller reads next.
''' </summary>
Module config

    Public xErrorCritical As New ErrorCritical

    Public Const 구입상담_사용문의 As String = "1800-0000"

    Public LOGO2015_진행위치 As String = ""

    Public is설치도움말창 As Boolean
    '/** 설치도움말창은 따로 관리한다
    Public n로그아웃타이머 As Integer
    Public XNotifyIcon As New ArrayList
    Public x업데이트 As Boolean = False
    Public x웹서비스Test As Boolean = True

    Public isLEFT_SHIFT_KEY As Boolean = False '/** PANEL_KeyDown에서 설정
    Public isRIGHT_SHIFT_KEY As Boolean = False '/** PANEL_KeyDown에서 설정
    Public isCTRL_KEY As Boolean = False '/** PANEL_KeyDown에서 설정
    Public isALT_KEY As Boolean = False '/** PANEL_KeyDown에서 설정

    Public img아이콘배열() As Image '/** DB에서 읽어옴
    ''' <summary>
    ''' Array bounds in VB are upper indexes, so each of these weather arrays holds seven elements,
    ''' 0 through 6. Code that fills them should loop to 6 inclusive.
    ''' </summary>
    Public img날씨아이콘배열(6) As Image
    Public img날씨아이콘배열24(6) As Image
    Public img날씨아이콘배열문자(6) As String
    Public svID최근공개팝업 As Integer
    Public svID최근긴급메모 As Integer
    Public XMEMO_오픈된autokey As New ArrayList
    Public XMEMO_오픈된상태 As New ArrayList
    Public XMEMO_오픈된Form As New ArrayList
    Public xXMEMOS갱신요청 As Boolean = False
    Public XMEMO_editNew_Resize이벤트금지 As Boolean = False
    Public xMEMOS개인팝업대상 As New ArrayList

    Public is금일첫XMEMO개인체크스레드실행중 As Boolean = False
    Public is금일첫XMEMO개인팝업요청 As Boolean = False

    Public xpopup공개팝업대상_읽기CO As Integer

    Public is금일첫XMEMO체크스레드실행중 As Boolean = False
    Public isXMEMO공개체크스레드실행중 As Boolean = False
    Public isXMEMO공개팝업요청 As Boolean = False

    Public is서버대체 As Boolean = False
    Public is서버시계읽기 As Boolean = False

    ''' <summary>
    ''' Both clocks start at the local time of module load. DemoCheck builds its demo window from
    ''' x서버시계, so until something assigns the server time, that window is measured from the local
    ''' clock at startup and does not advance.
    ''' </summary>
    Public x가상시계 As DateTime = Now
    Public x서버시계 As DateTime = Now
    ''' <summary>
    ''' Starts at -1. Nothing in this module reads or writes it after initialization.
    ''' </summary>
    Public x서버시계START As Long = -1

    Public x시계동기화실행중 As Boolean = False
    Public oThread중복실행 As Thread
    Public oThread전자계산서 As Thread
    Public oThreadMEMO_POPUP개인 As Thread
    Public oThreadMEMO_POPUP공개 As Thread

    Public x스프레드_키_무력화요청 As Boolean = False

    Public x긴급인증가동일자 As String = ""

    Public p프레임워크 As String = "Framework 2.0"
    Public x로고종료 As Boolean = False
    Public xDR_POS작동중 As Boolean = False
    '/** 포스 운용중일 때는 로고위치 종료 금지
    Public x종료 As Boolean = False
    Public x메인종료및외부실행요청문 As String = ""
    '/** 종료 후 외부 실행할 때 ( 개별실행으로 인한 로그인 화면 방지용 )
    Public x데모용 As Boolean = False


    Public xPaperDate As String = "200912"
    '/** 컨버트용
    '/** 무료 데모시 사용량 제한 적용(통신내역, 거래처관리) ( 엑셀출력, 복사, 인쇄 금지 )
    Public MAINWORK As String = "", MAINWORK무키락 As String = "", MAINWORK데모 As String = ""
    Public Date서버 As String = ""
    Public x무키락상호 As New ArrayList
    Public cMainParameter As String = ""

    ''' <summary>
    ''' DemoCheck clamps the start date between DayStart and DayLimit, and the end date to DayLimit.
    ''' The comparisons are ordinal string comparisons, so they follow date order only while both
    ''' sides use the same fixed-width digit layout as these eight-character values.
    ''' </summary>
    Public DayStart As String = "20000101"
    Public DayLimit As String = "20191231"
    Public KEYLIMIT As String = "20200101"

    Public x특수업종마감일 As String = ""

    ''' <summary>
    ''' Holds 301 slots, indexes 0 through 300. Each slot stays Nothing until it is assigned, so
    ''' readers must check for Nothing before use.
    ''' </summary>
    Public a메뉴폼(300) As ArrayList
    Public al전체메뉴() As String
    Public al전체메뉴_실행가능() As String
    Public al독립폼 As New ArrayList
    Public n메인폼 As Main
    Public n메인로고폼 As MainMdi
    Public is메인폼타이머 As Boolean = True
    Public is컴허용 As Boolean = False '/** config로 옮김PROJECT에서
    Public 컴허용ID As String = ""

    Public MainMenu판매 As ToolStripMenuItem
    Public MainMenu고객 As ToolStripMenuItem
    Public MainMenu재고 As ToolStripMenuItem
    Public MainMenu원장 As ToolStripMenuItem
    Public MainMenu어음 As ToolStripMenuItem
    Public MainMenu기타 As ToolStripMenuItem
    Public MainMenuTop표준() As String
    Public MainMenuTop언어팩() As String = {}
    ''' <summary>
    ''' The sizes are fixed by these initializers: eight entries here and eighteen in each of the
    ''' next two arrays. Indexing past them throws, and the arrays do not grow on assignment.
    ''' </summary>
    Public MainMenuTop간편메뉴() As String = {"", "", "", "", "", "", "", ""}
    Public MainMenuTop아이콘() As String = {"", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", ""}
    Public MainMenuTop툴팁() As String = {"", "", "", "", "", "", "", "", "", "",
                                        "", "", "", "", "", "", "", ""}
    Public aJigwon As ArrayList
    Public a삭제Jigwon As ArrayList

    ''' <summary>
    ''' Appended to the OLE DB connection strings below when the module initializes. The Connect
    ''' Timeout keyword is measured in seconds.
    ''' </summary>
    Public Const x타임아웃 As String = "Connect Timeout=1000"

    Public is비스타 As Boolean = False
    Public x작년이월패널표시 As Boolean = True '//2006.5.25
    Public xJIGWON디버그용 As String = ""
    Public xJIGWON As String = ""
    Public xJIGWON명 As String = ""
    Public dt행정사원 As DataTable
    Public dt도움말 As DataTable
    Public dt직원답변도움말 As DataTable
    Public dt직원답변Win도움말 As DataTable
    Public dt_drconfig As New DataTable
    Public al행정품목 As ArrayList
    Public x언어 As String = "KOR"
    Public x에러위치 As String = ""
    Public StatusBarMessage As String
    Public xDeskTopFAQ종전위치글제목 As String = ""
    Public xDeskQNA_lb당일 As String = ""


    Public AutoUp_exe As String = "VelnoLiaUpdate.exe"
    Public p윈용유틸다운로드 As Integer = 771264
    Public p차트다운로드 As Integer = 115200
    Public x가수금거래처 As Integer = 57486
    Public x계좌거래처 As Integer = 57472
    ''' <summary>
    ''' A compile-time constant, so any array or loop sized from it is fixed at build time and
    ''' cannot be changed at run time.
    ''' </summary>
    Public Const x거래처_부서담당수 As Integer = 20

    Public xWEBID As String = ""
    Public xID As String = ""
    Public x패스워드 As String = ""
    Public MainKey As String = ""

    Public xBIOS As String = "", xHWinfo As String = "", xMacAddrSort As String = "", xMacAddrSortLancard As String = "", xMacAddrSortLancard구ASP As String = "", xCPU As String = ""
    Public x수집버전 As String = ""
    Public xOS As String = ""

    Public isMiniERP증분백업완료 As Boolean = False

    Public xUSERS As Integer
    ''' <summary>
    ''' Only x초기화프로세스 and x제품명 get initial values. The other strings in this declaration start as
    ''' Nothing, which VB string comparison and concatenation treat like an empty string.
    ''' </summary>
    Public x초기화프로세스 As String = "체크중", x제품명 As String = "",
        x멀티 As String, x멀티2 As String, x멀티3 As String, x멀티4 As String, x멀티5 As String, x오버 As String, x오버2 As String, x오버3 As String, x김딜러 As String,
        x멀티_상호 As String, x멀티_상호2 As String, x멀티_상호3 As String, x멀티_상호4 As String, x멀티_상호5 As String, x오버_상호 As String, x오버_상호2 As String, x오버_상호3 As String, x김딜러_상호 As String

    Public x시작시각 As String = ""

    Public xTEST As Boolean = False
    Public xTEST직원임시테스트 As Boolean = False
    Public x초기화 As Boolean = False '//메인폼에 초기화 프로세스 진행중일 때 true 초기화끝나면 false( LOGO이나 MdiMain 로딩후 초기화 시간이 한두시간 걸리는 경우가 있슴 )
    Public x특수업종검사 As Boolean = False
    Public x연도이월검사 As Boolean = False
    Public x절전모드 As Boolean
    Public x질문과답변화면 As Boolean = False
    Public x메인메뉴권한갱신명령 As Boolean = False
    Public x거래표입력_날짜오류창표시 As Boolean = True
    Public xis일정변경 As Boolean = False
    Public xis색상변경 As Boolean = False
    Public x메인달력갱신요청 As Boolean = False
    Public x통화관리창달력갱신요청 As Boolean = False

    ''' <summary>
    ''' Parsed from an HTML hex colour once, when the module initializes.
    ''' </summary>
    Public color휴일 As Color = System.Drawing.ColorTranslator.FromHtml("#FAFAFA")

    '//스마트서버 단말기 접속 용 : 2014.02.24
    Public x스마트서버 As Boolean = False
    Public x스마트서버_클라이언트 As Boolean = False
    Public x스마트서버ID As String = ""

    Public XDBSOURCE As String = "", XDB_IP As String = "", XDBDATABAS As String = "", XDBID As String = "", XDBPWD As String = ""

    Public x클라우드사용자 As Boolean
    Public KICCTest가능 As Boolean = False
    Public Const 클라우드AZURE5 As String = "clouddb01.database.example"
    Public Const 클라우드AZURE6 As String = "clouddb02.database.example"
    Public Const 클라우드AZURE7 As String = "clouddb03.database.example"
    Public Const 클라우드AZURE8 As String = "clouddb04.database.example"
    Public Const 클라우드AZURE9 As String = "clouddb05.database.example"
    Public Const 클라우드AZURE10 As String = "clouddb06.database.example"
    Public Const 클라우드DB1 As String = "db1.example,1632"
    Public Const 클라우드DB2 As String = "db2.example,1632"
    Public Const 클라우드DB3 As String = "db3.example,1632"
    Public Const 클라우드DB4 As String = "db4.example,1632"
    Public Const 클라우드DB5 As String = "db5.example"
    Public Const 클라우드DB6 As String = "db6.example"
    Public Const 클라우드DB7 As String = "db7.example"
    Public Const 클라우드DB8 As String = "db8.example"
    Public Const 클라우드DB9 As String = "db9.example"
    Public Const 클라우드DB10 As String = "db10.example"
    Public Const 클라우드ETAX As String = "etax.example,1632"
    Public Const 클라우드HOME As String = "www.example,1632"
    Public Const 클라우드GABIA As String = "erpdb.example"
    Public Const 클라우드DB1아이피 As String = "203.0.113.10,1632"
    Public Const 클라우드DB2아이피 As String = "203.0.113.11,1632"
    Public Const 클라우드DB3아이피 As String = "203.0.113.12,1632"
    Public Const 클라우드DB4아이피 As String = "203.0.113.13,1632"
    Public Const 클라우드ETAX아이피 As String = "203.0.113.14,1632"
    Public Const 클라우드HOME아이피 As String = "203.0.113.15,1632"
    Public Const ServiceKey공공데이타포털 As String = "YOUR_SERVICE_KEY"

    ''' <summary>
    ''' Lists the host constants in a fixed order with 20 entries, indexes 0 through 19. Any code
    ''' that stores a position in this array depends on that order, so insert new hosts only at the
    ''' end.
    ''' </summary>
    Public a클라우드() As String = {클라우드AZURE5, 클라우드AZURE6, 클라우드AZURE7, 클라우드AZURE8, 클라우드AZURE9, 클라우드AZURE10,
        클라우드DB1, 클라우드DB2, 클라우드DB3, 클라우드DB4, 클라우드DB5, 클라우드DB6, 클라우드DB7, 클라우드DB8, 클라우드DB9, 클라우드DB10,
        클라우드ETAX, 클라우드HOME, 클라우드GABIA, ""}
    ''' <summary>
    ''' Holds eight entries: the six address constants in the order shown, then two empty strings.
    ''' </summary>
    Public a임대서버IP() As String = {클라우드DB1아이피, 클라우드DB2아이피, 클라우드DB3아이피, 클라우드DB4아이피, 클라우드ETAX아이피, 클라우드HOME아이피, "", ""}


    ''' <summary>
    ''' These strings use the OLE DB Provider keyword and get the timeout appended when the module
    ''' initializes. SqlConnection rejects the Provider keyword, so they only suit OLE DB connection
    ''' classes.
    ''' </summary>
    Public JGTESTConnStr As String = "Provider=SQLOLEDB;Password=PASSWORD;Persist Security Info=True;User ID=sa;Initial Catalog=JGTEST;Data Source=sqlhost1.example\SQLEXPRESS;" + x타임아웃
    Public VipConnStr As String = "Provider=SQLOLEDB;Initial Catalog=SMARTDB;Data Source=sqlhost3.example,1632;uid=USER;pwd=PASSWORD;" + x타임아웃 '//2006.5.20
    Public SMARTconnStr As String = "Provider=SQLOLEDB;Password=PASSWORD;Persist Security Info=True;User ID=sa;Initial Catalog=SMARTDB;Data Source=sqlhost2.example\SQLEXPRESS;" + x타임아웃
    '//2008.6.9
    Public HostConnStr As String = ""
    Public HostConnStr복사본 As String = ""
    Public HostTaxOldConnStr As String = ""
    Public SMSConnStr As String = ""
    Public LMSConnStr As String = ""
    Public PostConnStr As String = ""
    Public 재희ConnStr As String = ""

    Public HostTaxNewConnStr As String = ""
    Public HostTax싱크ConnStr As String = ""
    Public HostTax싱크ConnStr복사 As String = ""
    Public HostShopConnStr As String = ""
    Public HostEtax날씨Str As String = ""
    Public HostEtax날씨LocalHostStr As String = ""

    Public xWebServicePass As String = ""
    Public StrGetDate As String = ""
    Public ConnStr As String
    Public ConnStrSQL As String

    Public x전체테이블() As String = {}
    Public aItemFieldInfo() As String = {}
    Public aItemNowInfo() As Object = {}
    Public xItem최근읽은코드 As Integer
    Public xItem최근선택코드 As Integer
    Public aGuraeFieldInfo() As String = {}
    Public aGuraeNowInfo() As Object = {}
    Public xGurae최근읽은코드 As Integer
    Public xGurae최근선택코드 As Integer
    Public aDaecheFieldInfo() As String = {}
    Public aDaecheNowInfo() As Object = {}
    Public xDaeche최근읽은코드 As Integer
    Public aSaFieldInfo() As String = {}
    Public aSaNowInfo() As Object = {}
    Public xSa최근읽은코드 As Integer
    Public xDeskTop거래처코드 As Integer
    Public xHas통화시간방금기록됨 As Boolean

    Public is호스트OK As Boolean = True

    Public selITEM() As Integer = {}
    Public selITEMea() As Decimal = {}
    Public myExcel(,) As Object
    Public ini As Dr_ini
    Public Page As Integer, PageStart As Integer, PageEnd As Integer, TotalPage As Integer

    ''' <summary>
    ''' Default permission text for ChkPass, built once from the character "0" with util.REPL and a
    ''' count of 400. ChkPass reads one character per permission slot. The highest base in F메뉴포인터 is
    ''' 220, so menu slots must stay within this length.
    ''' </summary>
    Public xPassLevel As String = util.REPL("0", 400)
    Public xProFile As String = ""
    Public x복수공급자고정 As Integer = 0
    Public x지점고정 As Integer = 0
    Public x사원고정 As Integer = 0
    Public xVIP As Integer = 0 '/** 1로 변경하면 vip set로 대체
    ''' <summary>
    ''' These captions are copied into aVATfps while the module initializes. Field initializers run
    ''' in textual order, so these must stay declared above aVATfps. Assigning a new caption later
    ''' does not change the array entries already built.
    ''' </summary>
    Public xxPICEA As String = "납품수량"
    Public xxPICPR As String = "단    가"
    Public xxPIC부품 As String = "부품수량" '/** 2.중간박스 ea/2004.9.1부터 fjg=차수
    Public xxPIC박스 As String = "박스수량" '/** 3.큰박스 ea/fjg=소봉
    Public xxPICGUM As String = "검품수량"
    Public xxPICVAT As String = "부가세율"

    Public xTaxWay As Integer = 1
    Public xxJIEA As Integer
    Public xGEJONG As Boolean = False
    ''' <summary>
    ''' Holds 301 elements, indexes 0 through 300.
    ''' </summary>
    Public OUTARR(300) As Integer
    Public OUTARR2() As Integer = {}
    Public xBIPAY As Integer '/** 비지급경비 계정
    ''' <summary>
    ''' Matches the upper bounds of GURARR and its two sorted companions (700) and of BIARR (190).
    ''' Changing these numbers at run time does not resize the arrays, because the arrays are sized
    ''' by literals.
    ''' </summary>
    Public x계정최대인덱스 As Integer = 700
    Public x경비계정최대인덱스 As Integer = 190

    Public GURARR(700) As String
    Public BIARR(190) As String
    Public GURARR코드정렬(700) As String
    Public GURARR인덱스정렬(700) As Integer
    Public max임시선택 As Integer = 1000
    Public PARTARR(500) As Integer
    ''' <summary>
    ''' Sized from max임시선택 when the module initializes, which requires max임시선택 to be declared above
    ''' it. Later changes to max임시선택 leave this array at 1001 elements.
    ''' </summary>
    Public PARTARR임시선택(max임시선택) As Integer
    ''' <summary>
    ''' Computed once, from Today, when the module loads. A session running past midnight keeps the
    ''' earlier date here unless something reassigns it.
    ''' </summary>
    Public svTODATE As String = util.DTOC4(Today)
    Public svKEYSN As String
    Public svTODAY As String
    Public svCOMPB1 As String
    Public svCOMPB2 As String
    Public svCOMPB3 As String
    Public svCOMPB4 As String
    Public svCOMPB5 As String
    Public svCOMPENG As String
    Public svCOMPANY As String = ""
    Public svCOMPMAN As String = ""
    Public svCOMPUP As String = ""
    Public svCOMPJONG As String = ""
    Public svCOMPTEL As String = ""
    Public svCOMPFAX As String = ""
    Public svCOMPNO As String = ""
    Public svCOMPSN As String = ""
    Public svCOMPVTSN As Integer
    Public svCOMPPROD As String = ""
    Public SV부서 As String = ""
    Public SV담당 As String = ""
    Public svCOMPCELL As String = ""
    Public svCOMPJUSO As String = ""
    Public svCOMPZIP As String = ""
    Public svCOMPJUSO2 As String = ""

    Public sv서비스상호 As String = ""
    Public sv서비스전화 As String = ""
    Public sv데모실상호 As String = ""
    Public sv데모실사업번호 As String = ""
    Public sv데모실대표자 As String = ""
    Public sv데모실전화 As String = ""
    Public sv데모실휴대폰 As String = ""
    Public sv데모실팩스 As String = ""

    Public svFWORKLIMIT As String = ""
    ''' <summary>
    ''' Holds 31 elements, indexes 0 through 30.
    ''' </summary>
    Public svRCOMPxx(30) As String '/** 복수공급장부
    Public xl복수공급자 As New ArrayList
    Public svPIC_EA_PR As String = ""
    Public svSTARTYEAR As Integer
    Public svFJIJOM As Integer
    Public svFJEJO As Integer
    Public svFACC As Integer
    Public svFACC2 As Integer
    Public svFACC_JEGO As Integer
    Public svHAJO_JAN As Integer
    Public svGUMSOSU As Integer
    Public svFSONMAE As Integer
    Public svBANIB As Integer
    Public svBANIB_SUN As Integer
    Public svFGANEE As Integer
    Public svFWONGA2 As Integer
    Public svFPANVAT As Integer '//'2018.7.24
    Public svFBANOL As Integer
    Public svFBANOL2 As Integer
    Public svFBANOL3 As Integer '/** 셋째자리 숫자
    Public svFS_BALJU As Integer
    Public svFJIJAN As Integer
    Public svFJEGO As Integer
    Public svCH_GURKIND As Integer
    Public svJEJO_IB As Integer
    Public svFJEGOGUM As Integer
    Public svDAY_OVER As Integer '//전표일자 저장시 기준일로부터 경과한 날수
    Public svIG_OUTB As Integer '//'2005.6.27 )마이니스로 출력
    Public svJUNNO As Integer
    Public svFWONGA As Integer
    Public svILGE_IG As Integer
    Public svILHIS As Integer
    Public svMISU_MAX As Integer '/** 단위:천원 ( 미청구~어음 여섯자리 숫자로)
    Public svMINUSGUM As Integer
    Public svED_GURMAN As Integer
    Public svFEA_EDIT As Integer '// 전표상세입력수정기능 허용
    Public svFGR_EDIT As Integer '// Grid수정기능 허용
    Public svMAC_PERMIT As Integer
    Public svRCOMP As Integer
    Public svTIMEDIFF As Integer
    Public svFINEJEGO As Integer
    Public svDBTIMER As Integer
    Public svSP_EDATE As String = ""
    Public svFBUGA As Decimal
    Public xSerialBacodeText As TextBox
    Public xPosMode As String = "" '//옵션명 : 연속
    Public xPos판매처 As DataRow
    Public isPOS영수증스캔 As Boolean

    Public x전자계산서첨부내용 As String = ""
    Public x전자계산서첨부내용양식 As String = "xls"
    Public cfgFWORK As Integer
    Public cfgFWORK_이미지서버 As Integer '/** 2004.7.29
    Public cfgFWORK_알디스 As Integer
    Public cfgFWORK_새틀뱅크 As Integer
    Public cfgFWORK_ShopLinker As Integer
    Public cfgTRA_ZERO As Integer '// 거래 0 원 허용 유무
    Public cfgTRA_SPACE As Integer
    Public cfgFPR_CV As Integer '//"아바타사 제품번호 사용모드"
    Public cfgFJUN_GUM As Integer '//'2004.6.15'//'2004.7.1
    Public cfgFVATREAD As Integer '/** 거래처 부가세 번호 필수
    Public cfgFJUNINP8 As Integer '//입금
    Public cfgFJUNINP2 As Integer '//출금
    Public cfgFJUNINP4 As Integer '//'2004.3.1'//'2005.3.17
    Public cfgFJUNINP10 As Integer '//(A)-매입매출 분리기장방식(2003.9.24)
    Public cfgFJUNINP11 As Integer '//(A)-매입매출통합기장방식(
    Public cfgFJUNINP12 As Integer '//'2004.8.15'//기존 수동매입매출분리기장
    Public cfgFJUNINP14 As Integer '//기존 수동매입매출통합기장
    Public cfgFJUNINP16 As Integer '//(정보)-대체방식
    Public cfgFJUNINP16A As Integer '//(정보)-대체방식
    Public cfgFJUNINP17 As Integer '/** 발주서입력 5번째 주문수량관리사용유무(신규판매관리)
    Public cfgFJUNINP18 As Integer '/** 실행전 외환감사원 특별메시지 출력
    Public cfgFITEMCODE As Integer '// YES:상품제품코드,
    Public cfgFGURCODE As Integer '// YES:거래처를 코드로,
    Public cfgOUTA As Integer
    Public cfgFPJAN As Integer
    Public cfgSOBIGA As Integer
    Public cfgFACCODE As Integer '// 계정과목 분리기장시 코드로 입력
    Public cfgFG_CD_MENU As Integer '// 거래명세표 조건검색
    Public cfgFS_CD_MENU As Integer '// 세금계산서 조건검색
    Public cfgITEMMENU As Integer '// 상품제품 메뉴
    Public cfgFCODE_JUNN As Integer '// 월계표 검색기본 코드
    Public cfgFCODE_JUN2 As Integer
    Public cfgFSACODE As Integer '// 영업원장 기본 영업액
    Public cfgFGONGGUB As Integer '// 공급가액 line item 계산
    Public cfgFORMDIRECT As Integer '// 자동전환
    Public cfgCONWIN_GPR As Integer '//거래명세표
    Public cfgFGUR_START As Integer '// 커서 시작위치
    Public cfgFITEM_STAR As Integer '/** 1=정식명 2=단축이름
    Public cfgFCOLOR As Integer
    Public cfgFPGDATE As Integer '// 명세표상단 날짜가 조회기간
    Public cfgPRICE_YEAR As Integer
    Public cfgGITEM_EXT As Integer
    Public cfgEMPTYENTER As Integer
    Public cfgDANGA_PR As Integer
    Public cfgSEITEMGYU As Integer
    Public cfgFGUPLN As Integer
    Public cfgFGLEFT As Integer
    Public cfgFMEMCODE As Integer
    Public cfgKSINIT As Integer
    Public cfgQNA As Integer
    Public cfgEST_CENTER As Integer
    Public cfgPR_CENTER As Integer
    Public cfgGPR_LEFT As Integer
    Public cfgSPR_LEFT As Integer
    Public cfgGPAGESOGE As Integer
    Public cfgFJUNLASTIB As Integer
    Public cfgENTRYSET As Integer
    Public cfgJPR_EA As Integer '// 전표입력에서 단가가 ea보다 클때 조건으로.
    Public cfgFHAN_ON1 As Integer
    Public cfgFHAN_ON2 As Integer
    Public cfgFHAN_ON3 As Integer
    Public cfgDISP_DATE As Integer
    Public cfgGRP_DANWI As Integer
    Public cfgGRP_BOXEA2 As Integer
    Public cfgFPIC_EA_PR As Integer
    Public cfgEXT_CHART As Integer
    Public cfgGPR_YONGSU As Integer
    Public cfgFITEM_PR_G As Integer '/** 재고조사에서 품목정보 가져오기
    Public cfgFDOJBIG As Integer '/** 단가에서 단가변동까지 비교하여 틀리면 알려주고 직접입력모드 돌입
    Public cfgPRIC_MT_JI As Integer '/** 보고서에서 지점시 department 선택 버튼없이 scan mode로
    Public cfgJPR_PAGE As Integer '/** 통계 출력시 Page 적용유무 초기화에서 지정
    Public cfgGPR_CKIND As Integer '/** 1:상품 2:제품 3:원료 4:부재료 6:반제품
    Public cfgFIG_OUTAB As Integer '/** 0이면 이월및 입고분리 1:금월입고에서 이월을 가져옴(현보향)
    Public cfgFARROW_MOV As Integer ' 방향표 커서 이동방식 설정(0:hor,1:vir,2:time)
    Public cfgPOS_ITEMEA As Integer
    Public cfgLOGOUT_MIN As Integer
    Public cfg사원수수료입력 As Integer
    Public cfgFWORK_이미지서버_패스워드 As String = ""
    Public cfgMEMO_POP As Integer
    Public cfg메뉴바탕색 As Color = Color.PaleTurquoise
    Public cfg가변창바탕색 As Color = Color.Khaki
    Public font타호마 As Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point, 129)

    '/** 시스템 범용 사용변수
    Public pubMAEIB_CUST As Integer
    '/** 거래처 검색 파라메타
    Public cfg전체찾기 As Integer
    Public cfg최근거래일 As Integer
    '/** 거래처 최근거래일자 비교일수 지정
    Public cfg단위컬럼 As Integer
    Public cfg영업란고정 As Integer
    Public cfg영업고정코드 As Integer
    Public cfg지점고정 As Integer
    Public cfg지점고정코드 As Integer
    Public cfgFJUN_VAT As Integer
    Public cfgFGUR_SA As Integer
    Public cfgFGURJI_SA As Integer
    Public cfgPRINT_PR As Integer
    Public cfgJUNPO_REP As Integer '/** 전표 대용증빙 사용유
    Public cfgPOSVAT As Integer
    Public cfgBI_CUST As Integer
    Public cfgBI_VAT As Integer
    ''' <summary>
    ''' Starts at -1 rather than 0. Code that tests it can therefore tell an option never set from a
    ''' loaded value of 0.
    ''' </summary>
    Public cfgDATETIME As Integer = -1
    Public svTM_SERVER As Integer
    Public cfgFJUNINP As Integer
    Public cfgFJUNINP3 As Integer
    Public cfgFJUNINP5 As Integer '//'2004.2.11
    Public cfgFJUNINP6 As Integer '//'2004.3.15
    Public cfgFJUNINP19 As Integer
    Public cfgFCOMPB1 As String '//(전표상단인쇄)
    Public cfgFCOMPB2 As String
    Public cfgFCOMPB3 As String
    Public cfgFPDO1 As String
    Public cfgFPDO2 As String '//2008.7.21
    Public cfgFPDO3 As String
    Public cfgFPDO4 As String
    Public cfgFPDO5 As String
    Public cfgPR_PART As Integer
    Public cfgFORROW_EMP As String
    Public cfg거래처조회환경 As String
    Public cfg사원조회환경 As String
    Public cfg명함조회환경 As String
    Public cfgFPART As String = ""
    Public cfgFSaName As String = ""
    Public cfgFPHANG1 As String = ""
    Public cfgFPHANG2 As String = ""
    Public cfgFPHANG3 As String = ""

    ''' <summary>
    ''' Holds 59 entries, indexes 0 through 58. All are empty until option names are assigned
    ''' outside this module.
    ''' </summary>
    Public aFWORK() As String = {"", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", "", "",
                                 "", "", "", "", "", "", "", "", ""}
    Public a품목구분() As String = {"", "", "", "", "", ""}
    Public a세무처리() As String = {"", "", "", ""}
    Public a주문상태() As String = {"", "", "", "", "", ""}
    ''' <summary>
    ''' Holds 21 entries. The next two tables hold 25 and 15 entries.
    ''' </summary>
    Public aFITEMCODE() As String = {"", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", "", "", "", "", "", "",
                                     ""}
    Public a간이이익법() As String = {"", "", "", "", ""}
    Public a부가세구분() As String = {"", "", "", ""}
    Public a단가등급() As String = {"", "", "", "", "", "", "", "", "", "",
                                   "", "", "", "", "", "", "", "", "", "",
                                   "", "", "", "", ""}
    Public a확장단가JW() As String = {"", "", "", "", "", "", "", "", "", "",
                                     "", "", "", "", ""}
    Public x코사마트예비부가세0처리품목() As String = {"", "", ""}
    Public x코사마트예비부가세0처리품목CODE() As Integer = {}
    Public x코사마트필수품목() As String = {"", "", "", ""}
    Public x코사마트필수품목코드() As Integer = {}
    Public x코사마트보증금품목() As String = {"", ""}
    Public x코사마트보증금품목코드() As Integer = {}
    ''' <summary>
    ''' Item codes 91 through 99 form the special-purpose set. The non-item list drops 97, and the
    ''' discount list drops 96 and 97. The sales-discount list {91, 92, 94, 98} and the
    ''' purchase-discount list {93, 95, 99} share no code, and together they make up exactly the
    ''' discount list.
    ''' </summary>
    Public x특수목적품목코드() As Integer = {91, 92, 93, 94, 95, 96, 97, 98, 99}
    Public x특수목적_비품목코드() As Integer = {91, 92, 93, 94, 95, 96, 98, 99}
    Public x특수목적_할인품목코드() As Integer = {91, 92, 93, 94, 95, 98, 99}
    Public x특수목적_매출할인품목코드() As Integer = {91, 92, 94, 98}
    Public x특수목적_매입할인품목코드() As Integer = {93, 95, 99}
    Public h전자계산서상태() As String = {"", "", "", "", "", "", "", "", "", "",
                                        "", "", "", "", "", "", "", "", "", ""}
    Public e전자계산서상태() As String = {"", "", "", "", "", "", "", "", "", "",
                                        "", "", "", "", "", "", "", "", "", ""}
    Public x전자계산서무효SQL As String = ""
    Public x전자계산서_수정사유() As String = {"", "", "", "", "", "", ""}
    Public aPrice8() As String = {"", "", "", ""}
    Public aPrice10() As String = {"", "", "", "", "", ""}
    Public aPrice26() As String = {"", "", "", "", "", ""}
    Public aPrice14() As String = {"", "", "", "", "", "", "", "", ""}

    ''' <summary>
    ''' Holds 37 rows with two columns each, so GetUpperBound(0) is 36. Column 0 holds a voucher
    ''' label and column 1 starts empty in every row.
    ''' </summary>
    Public a전표fps(,) As String = {{"현금출고", ""}, {"현금입고", ""}, {"외상출고", ""}, {"외상입고", ""}, {"입금표", ""}, {"지출결의서", ""},
                                    {"현금비용", ""}, {"대체비용", ""}, {"경비일반", ""}, {"수입일반", ""}, {"대체입금", ""}, {"대체출금(대변)", ""}, {"현금발주", ""}, {"견적서", ""},
                                    {"본사출고", ""}, {"제휴출고", ""}, {"지점출고", ""}, {"지점입고", ""}, {"조정전표(지점)", ""}, {"제휴입고(수입)", ""}, {"수주전표", ""}, {"재고조정(지점)", ""},
                                    {"재고조정(구건판)", ""}, {"AS입고", ""}, {"AS출고", ""}, {"지점일반(수입)", ""}, {"지점일반(경비)", ""}, {"지출결의서개인", ""}, {"재고조정", ""}, {"입고확인", ""},
                                    {"출고확인", ""}, {"상품판매", ""}, {"제품생산완료", ""}, {"가수금", ""}, {"데모거래처", ""}, {"데모품목", ""}, {"데모사원", ""}}

    ''' <summary>
    ''' Built from Initial constants when the module initializes. It holds 20 named menu entries
    ''' followed by 24 empty slots, 44 entries in all.
    ''' </summary>
    Public a특수서비스Menu() As String =
        {Initial.MAIN_ALARM모니터링, Initial.MAIN바코드계산서, Initial.MAIN전자계산서, Initial.MAIN택배검색, Initial.MAIN택배매출, Initial.MAIN신용카드검사,
         Initial.MAIN날씨, Initial.MAIN은행관리, Initial.MAIN인터넷통장, Initial.MAIN팩스보내기, Initial.MAIN팩스검색, Initial.MAIN팩스통지창,
         Initial.MAIN표준거래처, Initial.MAIN표준품목, Initial.MAIN바코드수집, Initial.MAINShopLinker,
         Initial.MAIN플라젠, Initial.MAIN바코드출력,
         Initial.MAIN바코드인건비, Initial.MAIN바코드건물관리비,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", ""}

    Public xMAC복사() As String = {"", "", "", "", ""}

    Public OCommMsgBank As New CommMsgBank
    Public x메신저_거래처정보 As New Collection
    Public x상담창_상호검색 As String = ""
    Public x상담창_전화검색() As String = {"", ""}
    ''' <summary>
    ''' Holds four Decimal slots, indexes 0 through 3.
    ''' </summary>
    Public x상담창_대기(3) As Decimal
    Public x사내메신저_재가동요청 As Boolean = False '/** 한번 실패하면 다시 살리지 않는다

    Public x서비스타이머_한번쉬기 As Boolean = False

    Public x서비스_거래처REFRESH As Boolean = False

    Public x사내메신저_통지창클릭 As Boolean = False

    Public xBUSY고객지원부 As Integer = 10
    Public xBUSY영업부 As Integer = 10
    Public xSMS메시지 As New ArrayList
    Public xSMS연동금지 As Boolean
    Public xSMS메시지_전화걸기 As New ArrayList

    Public x외부거래처코드 As New ArrayList
    Public x외부거래처연동금지 As Boolean

    Public a단가처리법() As String = {}
    Public x개별환경리스트 As New ArrayList

    Public xBOSS() As String = {"임직원"}

    Public x모달창카운트 As Integer

    Public x일정관리 As DataTable
    Public xKICCBaud() As Integer = {57600, 38400, 115200}

#Region "부가세관련"
    ''' <summary>
    ''' Holds 81 rows of three columns, indexes 0 through 80. Codes such as "D2", "GP" and "DV"
    ''' appear in more than one row, so a code does not identify a single row; only the row index is
    ''' unique.
    ''' </summary>
    Public aVATfps(,) As String = {{"US", "", ""}, {"UP", "", ""}, {"UG", "", ""}, {"OO", "", ""},
                                   {"DR", "", ""}, {"NR", "", ""}, {"NI", "", ""}, {"DC", "", ""},
                                   {"D2", "", ""}, {"G2", "", ""}, {"GP", "", ""}, {"O1", "", ""},
                                   {"O2", xxPICGUM, ""}, {"D1", xxPICGUM, ""}, {"D2", xxPICGUM, ""}, {"MO", "", ""},
                                   {"D트", "", ""}, {"G트", "", ""}, {"GP", "", ""}, {"DD", "", ""},
                                   {"DG", "", ""}, {"DV", "", ""}, {"AA", "", ""}, {"공란", "", ""},
                                   {"기재착오정정", "", ""}, {"DV", "", ""}, {"환입", "", ""}, {"계약해제", "", ""},
                                   {"신용장사후개설", "", ""}, {"착오이중발급", "", ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", "", ""}, {"", xxPICGUM, ""},
                                   {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", xxPICEA, ""}, {"", xxPICPR, ""},
                                   {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", xxPICEA, ""}, {"", xxPICPR, ""},
                                   {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", xxPICEA, ""}, {"", xxPICPR, ""},
                                   {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}, {"", "", ""}, {"", xxPICEA, ""}, {"", xxPICPR, ""},
                                   {"", xxPICGUM, ""}, {"", xxPICGUM, ""}, {"", "", ""}, {"", "", ""},
                                   {"", "", ""}}

#End Region

    Public x품목란확장_헤더 As New ArrayList

    Public x포스자동실행 As Boolean = False
    Public x포스dlg As fmDalteVelMain
    Public x운송장dlg As fmILMain

    Public x데모거래처 As Integer
    Public x데모품목 As Integer
    Public x데모사원 As Integer
    Public x데모부가세 As Integer
    Public x데모전표 As Integer
    Public x데모명함 As Integer
    Public x데모어음 As Integer
    Public pSMS테이블 As New DataTable

    Public VER_NO As String = ""
    Public VER_NO_SUB As String = ""
    Public VER_NO롤백 As String = ""
    Public VER_NO롤백_SUB As String = ""
    Public short버전 As String = ""

    Public XDBDIR As String = ""
    Public XDIR As String = ""
    Public XDIR임시MDB As String = "C:\ZenviLio\tmp\DRWIN_TEMP.MDB"
    Public XDIR임시월이하MDB As String = "C:\ZenviLio\tmp\DRWIN_TEMP2.MDB"
    Public XDB As String = ""

    Public is도장사용 As Boolean
    Public al멀티커넥션 As New ArrayList

    Public font맑은고딕9 As Font = New Font("맑은 고딕", 9, FontStyle.Regular)
    Public font맑은고딕10 As Font = New Font("맑은 고딕", 9.75, FontStyle.Regular)

    Public is보조메신저_저장OK As Boolean = False
    Public is보조메신저_창닫기 As Boolean = False

    Public is금일첫전표 As Boolean = True
    Public is금일첫QNA As Boolean = True
    Public is임시사용승인 As Boolean = False
    Public isDB서버임대기간만료 As Boolean = False

    Public is금일첫전자계산서수신체크스레드 As Boolean = True
    Public is금일첫전자계산서수신체크요망 As Boolean = False
    Public x금일첫전자계산서수신체크결과 As String = ""

    Public x직원기록창_일정관리연동 As String = ""

    ''' <summary>
    ''' Rebuilt from scratch on every call to F메뉴to인덱스 or F인덱스to메뉴. The order in which 메뉴목록설치 adds
    ''' arrays defines every menu index.
    ''' </summary>
    Private x메뉴목록 As New List(Of String)
    ''' <summary>
    ''' Five empty entries, appended last when the menu list is built, so they take the final five
    ''' indexes.
    ''' </summary>
    Private a추가메뉴() As String = {"", "", "", "", ""}

    ''' <summary>
    ''' The Byte enums without explicit values number their members from 0 in declaration order. For
    ''' example, xItemVAT.영세 is 3 and xVATedited.착오이중발급 is 6. Reordering the members changes every
    ''' stored number.
    ''' </summary>
    Public Enum xGuraeVAT As Byte
        부가세입력On
        부가세입력Off
        부가세포함가1
        부가세포함가2
    End Enum

    Public Enum xItemVAT As Byte
        과세
        면세
        예비
        영세
    End Enum

    ''' <summary>
    ''' Values run 1 through 32 and then 96 through 99. A stored byte in the gap, for example 50,
    ''' still converts to xKIND without error but matches no named member.
    ''' </summary>
    Public Enum xKIND As Byte
        현출 = 1
        현입 = 2
        외출 = 3
        외입 = 4
        입금 = 5
        출금 = 6
        현비 = 7
        대비 = 8
        경익 = 9
        재익 = 10
        대입 = 11
        대체 = 12
        발주 = 13
        견적 = 14
        본조 = 15
        협조 = 16
        본지 = 17
        지본 = 18
        지판 = 19
        협이 = 20
        수주 = 21
        지외 = 22
        지구 = 23
        AS입 = 24
        AS출 = 25
        지이 = 26
        지재 = 27
        지수 = 28
        차변 = 29
        대변 = 30
        지급 = 31
        AS상 = 32
        온주 = 96
        자료 = 97
        협부 = 98
        본부 = 99
        서고 = 1 ' first kind of the warehouse (서고) range, up to 지외
        기기판매 = 40
        기기반입 = 41
        기기수리 = 42
        서비스반납 = 43
        수출거래 = 44
        수출내역 = 45

    End Enum

    Public Enum xSUBYES As Byte
        상품
        제품
        원재료
        부재료
        재공품
        반제품
    End Enum

    Public Enum xVATedited As Byte
        공란
        기재착오정정
        공급가변동
        환입
        계약해제
        신용장사후개설
        착오이중발급
    End Enum

#Region "문자열 함수"
    ''' <summary>
    ''' Returns the trimmed configured staff title, or the fixed default "사원" when EMPTY reports
    ''' cfgFSaName as blank. The result depends only on cfgFSaName.
    ''' </summary>
    Public Function SaName(Optional ByVal cRETURN As String = "사원") As String
        If EMPTY(cfgFSaName) Then
            Return "사원"
        Else
            Return TRIM(cfgFSaName)
        End If
    End Function
#End Region
    ''' <summary>
    ''' Limits a caller's date range in place. Permission slots 50 to 59 of menu "Z2" are tested in
    ''' order, and the first granted slot decides the earliest allowed start. Slot 50 turns the
    ''' window off; slots 51 through 59 step back from x서버시계 by one year, one month (two variants),
    ''' 31 days, to this month, 7 days, 3 days, 1 day, or to today. If no slot is granted, the
    ''' method shows a message and returns False, leaving all four arguments untouched.
    ''' </summary>
    Public Function DemoCheck(ByRef mDay1 As String, ByRef mDay2 As String, ByRef mYear1 As Integer, ByRef mYear2 As Integer, Optional ByVal is범위경고 As Boolean = True) As Boolean
        Dim mDay As String
        is데모용량범위내()
        Dim IsDayCheck As Boolean = True
        ' Because this is an ElseIf chain, a wider grant earlier in the list wins over a narrower
        ' one. For example, with slots 53 and 56 both granted, only 53's one-month floor applies.
        If ChkPass("Z2", 50) Then
            IsDayCheck = False
        ElseIf ChkPass("Z2", 51) Then
            mDay = drLEFT(DTOC(x서버시계.AddYears(-1)), 2) & "0101"
        ElseIf ChkPass("Z2", 52) Then
            mDay = drLEFT(DTOC(x서버시계.AddMonths(-1)), 2) & "01"
        ElseIf ChkPass("Z2", 53) Then
            mDay = drLEFT(DTOC(x서버시계.AddMonths(-1)), 5) & "01"
        ElseIf ChkPass("Z2", 54) Then
            mDay = DTOC(x서버시계.AddDays(-31))
        ElseIf ChkPass("Z2", 55) Then
            mDay = drLEFT(DTOC(x서버시계), 5) & "01"
        ElseIf ChkPass("Z2", 56) Then
            mDay = DTOC(x서버시계.AddDays(-7))
        ElseIf ChkPass("Z2", 57) Then
            mDay = DTOC(x서버시계.AddDays(-3))
        ElseIf ChkPass("Z2", 58) Then
            mDay = DTOC(x서버시계.AddDays(-1))
        ElseIf ChkPass("Z2", 59) Then
            mDay = DTOC(x서버시계)
        Else
            util.SIGN("데모조회기간대폭축소", 3, "설정및 비용처리에서" + vbLf + "조회기간을 최대 1년이상 3년미만" + vbLf + "1년이내 3개월" + vbLf + "1개월이내 1주일" + vbLf + "또는 그 이내의 기간으로 설정하십시요..")
            Return False
        End If

        ' Raises the start date to the floor and never lowers it. With slot 56 granted and a
        ' request starting a month ago, the start moves up to seven days before the server clock,
        ' while the end date is left alone.
        If mDay1 < mDay Then mDay1 = mDay

        If util.YEAR4(mDay1) < DayStart Then mDay1 = util.SUBS(DayStart, 3)
        If util.YEAR4(mDay1) > DayLimit Then mDay1 = util.SUBS(DayLimit, 3)
        ' The end date is clamped to DayLimit only while is호스트OK is True. Otherwise a later end
        ' date passes through unchanged.
        If is호스트OK AndAlso util.YEAR4(mDay2) > DayLimit Then mDay2 = util.SUBS(DayLimit, 3)
        ' The year outputs are written before the range check. So a False result from that check
        ' still leaves the clamped dates and years in the caller's variables.
        mYear1 = CTOD(util.YEAR4(mDay1)).Year
        mYear2 = CTOD(util.YEAR4(mDay2)).Year
        If IsDayCheck Then
            SIGN("데모조회기간", 3, util.DTOC4(CDate(mDay1)) & "~" & util.DTOC4(CDate(mDay2)))
        End If
        ' When warnings are enabled and clamping has moved the start past the end, the method
        ' reports the unavailable year and returns False. With is범위경고 False, the reversed range is
        ' returned with True.
        If is범위경고 AndAlso mDay1 > mDay2 Then
            SIGN(util.YEAR4(mDay1) & "년은 조회불가능" & vbLf & "조회가능 범위는 " & util.YEAR4(mDay2) & "년부터입니다.", 3, "")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Maps a menu code to its base slot through F메뉴포인터, then reads one character of the permission
    ''' text at position base + nPosi − 1. It is granted only when that character equals LOCK.
    ''' PassLevel지정 overrides xPassLevel when it is non-empty. For example, Initial.M판매거래표입력 has
    ''' base 76, so nPosi 5 reads position 80.
    ''' </summary>
    Public Function ChkPass(ByVal cMenu As String, ByVal nPosi As Integer, Optional ByVal PassLevel지정 As String = "") As Boolean
        Dim I As Integer, xPasswd As String
        If PassLevel지정 = "" Then PassLevel지정 = xPassLevel
        ' The lookup runs first, so an unmapped menu code ends the application inside F메뉴포인터
        ' before any other test here is reached.
        I = F메뉴포인터(cMenu, nPosi)
        If xID = "ds" Then Return True
        ' util.SUBS receives that position and a length of 1. The bases in F메뉴포인터 start at 1, so
        ' positions are counted from 1.
        xPasswd = util.SUBS(PassLevel지정, I + nPosi - 1, 1)

        If xPasswd = LOCK Then
            Return True
        Else
            Return False
        End If

    End Function


    '//2015.12.19 대신 인덱스 리턴방식으로 바꿈
    Public Function F메뉴to인덱스(cMenu As String) As Integer
        메뉴목록설치()
        Return x메뉴목록.IndexOf(cMenu)
    End Function

    ''' <summary>
    ''' Also rebuilds the list first. An index outside the list, including the -1 that F메뉴to인덱스
    ''' returns for an unknown code, makes the List indexer throw ArgumentOutOfRangeException.
    ''' </summary>
    Public Function F인덱스to메뉴(index As Integer) As String
        메뉴목록설치()
        Return x메뉴목록(index)
    End Function

    ''' <summary>
    ''' Indexes are simply positions in the concatenation of these arrays. Inserting or lengthening
    ''' an array in the middle shifts every later index, which changes what previously stored
    ''' indexes refer to.
    ''' </summary>
    Private Sub 메뉴목록설치()
        x메뉴목록 = New List(Of String)
        메뉴목록추가(Initial.PANMENU)
        메뉴목록추가(Initial.MEMMENU)
        메뉴목록추가(Initial.JAJEMENU)
        메뉴목록추가(Initial.WONMENU)
        메뉴목록추가(Initial.EMMENU)
        메뉴목록추가(Initial.UTILMENU)
        메뉴목록추가(Initial.aCfgMenu)
        메뉴목록추가(Initial.aFileMenu)
        메뉴목록추가(Initial.SUB거래명세표)
        메뉴목록추가(Initial.SUB전표입력)
        메뉴목록추가(Initial.SUB세금계산서)
        메뉴목록추가(Initial.SUB판매현황)
        메뉴목록추가(Initial.SUB순위표)
        메뉴목록추가(Initial.SUB일보월보)
        메뉴목록추가(Initial.SUB회계장부)
        메뉴목록추가(Initial.SUB영업실적)
        메뉴목록추가(Initial.SUB영업원장)
        메뉴목록추가(Initial.SUB라벨)
        메뉴목록추가(Initial.SUB재고보고서)
        메뉴목록추가(Initial.SUB재고조사서)
        메뉴목록추가(Initial.SUB소요량)
        메뉴목록추가(Initial.SUB지점)
        메뉴목록추가(Initial.SUB복수거래원장)
        메뉴목록추가(Initial.SUB부가세원장)
        메뉴목록추가(Initial.SUB발주관리)
        메뉴목록추가(Initial.SUB수주관리)
        메뉴목록추가(a추가메뉴)
    End Sub

    ''' <summary>
    ''' Copies entries in order. When n최대 is positive, it stops after that many entries. With five
    ''' entries and n최대 = 3, indexes 0, 1 and 2 are added, and the loop exits when i + 1 reaches 3.
    ''' The default of 0 copies everything.
    ''' </summary>
    Private Sub 메뉴목록추가(ByVal a메뉴() As String, Optional ByVal n최대 As Integer = 0)
        For i As Integer = 0 To a메뉴.Length - 1
            x메뉴목록.Add(a메뉴(i))
            If n최대 > 0 AndAlso i + 1 >= n최대 Then Exit For
        Next
    End Sub

    ''' <summary>
    ''' Returns a fixed base slot for each menu code. Each menu's slots run from its base up to the
    ''' next base minus one. For example, 어음 at 41 and 기타 at 50 give 어음 nine slots, so nPosi 10 for
    ''' 어음 would land on 기타's first slot (position 50).
    ''' </summary>
    Public Function F메뉴포인터(ByVal cMenu As String, ByVal nPosi As Integer) As Integer
        Dim nINDEX As Integer

        ' Select Case compares strings for equality and takes the first matching Case. If two
        ' Initial constants held the same text, the later Case could never be reached.
        Select Case cMenu
            Case Initial.MAIN판매
                nINDEX = 1
            Case Initial.MAIN고객
                nINDEX = 11
            Case Initial.MAIN재고
                nINDEX = 21
            Case Initial.MAIN원장
                nINDEX = 31
            Case Initial.MAIN어음
                nINDEX = 41
            Case Initial.MAIN기타
                nINDEX = 50
            Case Initial.M판매거래처관리
                nINDEX = 60
            Case Initial.M판매거래표입력
                nINDEX = 76
            Case Initial.M판매월계표
                nINDEX = 109
            Case Initial.M판매순위표
                nINDEX = 129
            Case Initial.M판매통신기록
                nINDEX = 134
            Case Initial.M판매온라인발주
                nINDEX = 139
            Case Initial.M판매상품
                nINDEX = 149
            Case Initial.M판매제품
                nINDEX = 156
            Case Initial.M고객거래처관리
                nINDEX = 167
            Case Initial.M고객확장DB
                nINDEX = 181
            Case Initial.M고객영업실적
                nINDEX = 185
            Case Initial.M고객일보월보
                nINDEX = 189
            Case Initial.M고객명함관리
                nINDEX = 192
            Case Initial.M재고조사서
                nINDEX = 197
            Case Initial.M재고재고조정
                nINDEX = 202
            Case Initial.M재고정리품관리
                nINDEX = 204
            Case Initial.M재고입고확인
                nINDEX = 206
            Case Initial.M재고출고확인
                nINDEX = 211
            Case Initial.M재고유통기한
                nINDEX = 216
            Case Initial.M재고운송장
                nINDEX = 218
            Case Initial.M재고운송조회
                nINDEX = 220
            Case Else
                ' An unknown code shows the message, then the End statement halts the whole
                ' application at once, and the Return below is never reached for that code.
                MsgBox("메뉴포인터 찾을 수 없읍니다." & cMenu)
                End
        End Select

        Return nINDEX

    End Function

End Module
