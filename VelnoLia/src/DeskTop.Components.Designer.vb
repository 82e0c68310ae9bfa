Partial Public Class DeskTop
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskTop))
    Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Me.gb검색 = New System.Windows.Forms.GroupBox
    Me.bt견적 = New System.Windows.Forms.Button
    Me.ck세부 = New System.Windows.Forms.CheckBox
    Me.bt과거검색이력 = New System.Windows.Forms.Button
    Me.bt전표삭제 = New System.Windows.Forms.Button
    Me.bt전표수정 = New System.Windows.Forms.Button
    Me.bt고객초기화 = New System.Windows.Forms.Button
    Me.bt매출 = New System.Windows.Forms.Button
    Me.bt등급 = New System.Windows.Forms.Label
    Me.lb기여금액 = New System.Windows.Forms.Label
    Me.bt검색 = New System.Windows.Forms.Button
    Me.tb거래처검색 = New System.Windows.Forms.TextBox
    Me.bt항목추가 = New System.Windows.Forms.Button
    Me.bt항목수정 = New System.Windows.Forms.Button
    Me.lb서비스내역 = New System.Windows.Forms.Label
    Me.lb선택품목 = New System.Windows.Forms.Label
    Me.lb선택거래처 = New System.Windows.Forms.Label
    Me.tb서비스내역 = New System.Windows.Forms.TextBox
    Me.bt상담기록 = New System.Windows.Forms.Button
    Me.Fp거래처 = New FarPoint.Win.Spread.FpSpread
    Me.Fp거래처S = New FarPoint.Win.Spread.SheetView
    Me.Timer_50ms = New System.Windows.Forms.Timer(Me.components)
    Me.tb거래처정보 = New System.Windows.Forms.TextBox
    Me.Fp최근거래 = New FarPoint.Win.Spread.FpSpread
    Me.Fp최근거래S = New FarPoint.Win.Spread.SheetView
    Me.Fp품목 = New FarPoint.Win.Spread.FpSpread
    Me.Fp품목S = New FarPoint.Win.Spread.SheetView
    Me.Fp용지 = New FarPoint.Win.Spread.FpSpread
    Me.Fp용지S = New FarPoint.Win.Spread.SheetView
    Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
    Me.MenuItem1 = New System.Windows.Forms.MenuItem
    Me.ctm모바일웹 = New System.Windows.Forms.MenuItem
    Me.ctm직원용업데이트 = New System.Windows.Forms.MenuItem
    Me.ctm직원답변용메신저 = New System.Windows.Forms.MenuItem
    Me.ctm직원게시판 = New System.Windows.Forms.MenuItem
    Me.ctm서비스현황 = New System.Windows.Forms.MenuItem
    Me.ctm통화량분포 = New System.Windows.Forms.MenuItem
    Me.ctm전표찾기 = New System.Windows.Forms.MenuItem
    Me.ctmLGDCS = New System.Windows.Forms.MenuItem
    Me.menu기타관리 = New System.Windows.Forms.MenuItem
    Me.ctm버전업데이트 = New System.Windows.Forms.MenuItem
    Me.ctm로그인화면선택기 = New System.Windows.Forms.MenuItem
    Me.ctmLGDCS복사창 = New System.Windows.Forms.MenuItem
    Me.ctm알디스리스트 = New System.Windows.Forms.MenuItem
    Me.ctm홈피이벤트관리 = New System.Windows.Forms.MenuItem
    Me.ctm매출집계표 = New System.Windows.Forms.MenuItem
    Me.ctm앱서버단순오류체크 = New System.Windows.Forms.MenuItem
    Me.ctm로그인공지이미지변경 = New System.Windows.Forms.MenuItem
    Me.ctm윈유틸다운로드 = New System.Windows.Forms.MenuItem
    Me.ctm근태현황 = New System.Windows.Forms.MenuItem
    Me.ctm백업HomePage = New System.Windows.Forms.MenuItem
    Me.ctmSMS관리 = New System.Windows.Forms.MenuItem
    Me.ctmeTax관리 = New System.Windows.Forms.MenuItem
    Me.ctm인터넷팩스 = New System.Windows.Forms.MenuItem
    Me.ctm클라우드백업관리통합 = New System.Windows.Forms.MenuItem
    Me.ctm클라우드백업관리 = New System.Windows.Forms.MenuItem
    Me.ctm클라우드이미지관리 = New System.Windows.Forms.MenuItem
    Me.ctm고객등급표시 = New System.Windows.Forms.MenuItem
    Me.ctm통화기록표시 = New System.Windows.Forms.MenuItem
    Me.ctmKTPC폰관리페이지 = New System.Windows.Forms.MenuItem
    Me.ctmKTCID테스트2018 = New System.Windows.Forms.MenuItem
    Me.MenuItem6 = New System.Windows.Forms.MenuItem
    Me.ctm볼링 = New System.Windows.Forms.MenuItem
    Me.ctm이지팩스수신서비스 = New System.Windows.Forms.MenuItem
    Me.ctm인증서데몬 = New System.Windows.Forms.MenuItem
    Me.ctm공지문자일괄발송 = New System.Windows.Forms.MenuItem
    Me.ctm타이머 = New System.Windows.Forms.MenuItem
    Me.MenuItem7 = New System.Windows.Forms.MenuItem
    Me.ctm대구정기교육관리 = New System.Windows.Forms.MenuItem
    Me.MenuItem2 = New System.Windows.Forms.MenuItem
    Me.ctm프로젝트관리고객지원부 = New System.Windows.Forms.MenuItem
    Me.ctm프로젝트관리기술영업부 = New System.Windows.Forms.MenuItem
    Me.ctm프로젝트관리개발부 = New System.Windows.Forms.MenuItem
    Me.MenuItem10 = New System.Windows.Forms.MenuItem
    Me.MenuItem8 = New System.Windows.Forms.MenuItem
    Me.ctm로그인화면테스트 = New System.Windows.Forms.MenuItem
    Me.ctm가비아서버 = New System.Windows.Forms.MenuItem
    Me.ctmSMS테스트 = New System.Windows.Forms.MenuItem
    Me.ctmKTPC폰서비스 = New System.Windows.Forms.MenuItem
    Me.ctmPDA테스트 = New System.Windows.Forms.MenuItem
    Me.ctmGraphTest = New System.Windows.Forms.MenuItem
    Me.ctm웹서비스테스트 = New System.Windows.Forms.MenuItem
    Me.ctmKicc2015테스트 = New System.Windows.Forms.MenuItem
    Me.ctm전자충전카드결제테스트 = New System.Windows.Forms.MenuItem
    Me.ctm전자충전카드결제테스트2 = New System.Windows.Forms.MenuItem
    Me.ctmPOST방식테스트 = New System.Windows.Forms.MenuItem
    Me.ctm웹서비스key디코딩 = New System.Windows.Forms.MenuItem
    Me.ctmDB등록 = New System.Windows.Forms.MenuItem
    Me.ctm용지승인 = New System.Windows.Forms.MenuItem
    Me.ctm임시사용승인 = New System.Windows.Forms.MenuItem
    Me.ctm패스워드해제 = New System.Windows.Forms.MenuItem
    Me.ctm특수업종승인 = New System.Windows.Forms.MenuItem
    Me.ctm랜승인 = New System.Windows.Forms.MenuItem
    Me.ctmDB호스팅 = New System.Windows.Forms.MenuItem
    Me.ctm공급받는자패스워드 = New System.Windows.Forms.MenuItem
    Me.ctm소프트키인증ASP임대 = New System.Windows.Forms.MenuItem
    Me.ctm스마트도장업로드 = New System.Windows.Forms.MenuItem
    Me.ctmWEBID = New System.Windows.Forms.MenuItem
    Me.ctmWEB접속상태 = New System.Windows.Forms.MenuItem
    Me.MenuItem5 = New System.Windows.Forms.MenuItem
    Me.ctm기타승인윈용 = New System.Windows.Forms.MenuItem
    Me.ctm특수업종윈용 = New System.Windows.Forms.MenuItem
    Me.ctm패스워드해제윈용 = New System.Windows.Forms.MenuItem
    Me.MenuItem3 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드 = New System.Windows.Forms.MenuItem
    Me.ctmASP_log = New System.Windows.Forms.MenuItem
    Me.ctmPDA = New System.Windows.Forms.MenuItem
    Me.ctm서비스통계 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드새읽기 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드오늘 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드전체 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드신규 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드데모 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드데모신버전 = New System.Windows.Forms.MenuItem
    Me.ctm다운로드BIOS = New System.Windows.Forms.MenuItem
    Me.ctm테스트 = New System.Windows.Forms.MenuItem
    Me.ctm최근내역변경 = New System.Windows.Forms.MenuItem
    Me.ctm최근내역삭제 = New System.Windows.Forms.MenuItem
    Me.MenuItem4 = New System.Windows.Forms.MenuItem
    Me.ctmMAC추가 = New System.Windows.Forms.MenuItem
    Me.ctmMAC삭제 = New System.Windows.Forms.MenuItem
    Me.ctm닷넷등록정보삭제 = New System.Windows.Forms.MenuItem
    Me.ctm닷넷등록정보검색일치 = New System.Windows.Forms.MenuItem
    Me.ctm사용자정보 = New System.Windows.Forms.MenuItem
    Me.tb거래처다운 = New System.Windows.Forms.TextBox
    Me.Fp메신저 = New FarPoint.Win.Spread.FpSpread
    Me.Fp메신저S = New FarPoint.Win.Spread.SheetView
    Me.Timer_250ms = New System.Windows.Forms.Timer(Me.components)
    Me.Timer_2sec = New System.Windows.Forms.Timer(Me.components)
    Me.StatusBar1 = New System.Windows.Forms.StatusBar
    Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
    Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
    Me.bt용지승인 = New System.Windows.Forms.Button
    Me.btVIP특수 = New System.Windows.Forms.Button
    Me.btLAN승인 = New System.Windows.Forms.Button
    Me.btASP승인 = New System.Windows.Forms.Button
    Me.bt임시승인 = New System.Windows.Forms.Button
    Me.bt전표찾기 = New System.Windows.Forms.Button
    Me.bt공급받는자패스워드 = New System.Windows.Forms.Button
    Me.bt직원게시판 = New System.Windows.Forms.Button
    Me.btDB호스팅 = New System.Windows.Forms.Button
    Me.bt맥추가 = New System.Windows.Forms.Button
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
    Me.bt메신저 = New System.Windows.Forms.Button
    Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
    Me.btMY전표 = New System.Windows.Forms.Button
    Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
    Me.ctm송장조회 = New System.Windows.Forms.MenuItem
    Me.ct최근검색처 = New System.Windows.Forms.ContextMenu
    Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색11 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색12 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색13 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색14 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색15 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색16 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색17 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색18 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색19 = New System.Windows.Forms.MenuItem
    Me.ctm최근검색20 = New System.Windows.Forms.MenuItem
    Me.bt팩스 = New System.Windows.Forms.Button
    Me.bt주문 = New System.Windows.Forms.Button
    Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
    Me.tm고객지원부 = New System.Windows.Forms.Timer(Me.components)
    Me.tm영업부 = New System.Windows.Forms.Timer(Me.components)
    Me.bt영업부 = New System.Windows.Forms.Button
    Me.bt고객지원부 = New System.Windows.Forms.Button
    Me.bt입금확인 = New System.Windows.Forms.Button
    Me.Fp계산서 = New FarPoint.Win.Spread.FpSpread
    Me.Fp계산서S = New FarPoint.Win.Spread.SheetView
    Me.btSync = New System.Windows.Forms.Button
    Me.ck사업번호 = New System.Windows.Forms.CheckBox
    Me.tb거래처비고 = New System.Windows.Forms.TextBox
    Me.btDCS = New System.Windows.Forms.Button
    Me.bt교육 = New System.Windows.Forms.Button
    Me.bt포인트 = New System.Windows.Forms.Button
    Me.ct거래처추가팝업 = New System.Windows.Forms.ContextMenu
    Me.ctm신규거래처추가 = New System.Windows.Forms.MenuItem
    Me.ctm기존거래처복사 = New System.Windows.Forms.MenuItem
    Me.bt연수 = New System.Windows.Forms.Button
    Me.ctQnA팝업 = New System.Windows.Forms.ContextMenu
    Me.ctmQnA전체 = New System.Windows.Forms.MenuItem
    Me.ctmQnA선택거래처 = New System.Windows.Forms.MenuItem
    Me.ct주문보조메뉴 = New System.Windows.Forms.ContextMenu
    Me.ctm신규용지주문작성 = New System.Windows.Forms.MenuItem
    Me.ctm신규전자충전작성 = New System.Windows.Forms.MenuItem
    Me.ck고속모드 = New System.Windows.Forms.CheckBox
    Me.cb단답형 = New System.Windows.Forms.ComboBox
    Me.bt일정 = New System.Windows.Forms.Button
    Me.gb검색.SuspendLayout()
    CType(Me.Fp거래처, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp거래처S, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp품목, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp품목S, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp용지, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp용지S, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp메신저, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp메신저S, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    CType(Me.Fp계산서, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fp계산서S, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'gb검색
    '
    Me.gb검색.Controls.Add(Me.bt일정)
    Me.gb검색.Controls.Add(Me.bt견적)
    Me.gb검색.Controls.Add(Me.ck세부)
    Me.gb검색.Controls.Add(Me.bt과거검색이력)
    Me.gb검색.Controls.Add(Me.bt전표삭제)
    Me.gb검색.Controls.Add(Me.bt전표수정)
    Me.gb검색.Controls.Add(Me.bt고객초기화)
    Me.gb검색.Controls.Add(Me.bt매출)
    Me.gb검색.Controls.Add(Me.bt등급)
    Me.gb검색.Controls.Add(Me.lb기여금액)
    Me.gb검색.Controls.Add(Me.bt검색)
    Me.gb검색.Controls.Add(Me.tb거래처검색)
    Me.gb검색.Controls.Add(Me.bt항목추가)
    Me.gb검색.Controls.Add(Me.bt항목수정)
    Me.gb검색.Controls.Add(Me.lb서비스내역)
    Me.gb검색.Controls.Add(Me.lb선택품목)
    Me.gb검색.Controls.Add(Me.lb선택거래처)
    Me.gb검색.Controls.Add(Me.tb서비스내역)
    Me.gb검색.Controls.Add(Me.bt상담기록)
    Me.gb검색.Location = New System.Drawing.Point(8, 216)
    Me.gb검색.Name = "gb검색"
    Me.gb검색.Size = New System.Drawing.Size(344, 203)
    Me.gb검색.TabIndex = 0
    Me.gb검색.TabStop = False
    Me.gb검색.Text = "AS 업무"
    '
    'bt견적
    '
    Me.bt견적.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.bt견적.ForeColor = System.Drawing.Color.Green
    Me.bt견적.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt견적.Location = New System.Drawing.Point(264, 68)
    Me.bt견적.Name = "bt견적"
    Me.bt견적.Size = New System.Drawing.Size(37, 41)
    Me.bt견적.TabIndex = 133
    Me.bt견적.Text = "견적"
    '
    'ck세부
    '
    Me.ck세부.Location = New System.Drawing.Point(167, 13)
    Me.ck세부.Name = "ck세부"
    Me.ck세부.Size = New System.Drawing.Size(35, 33)
    Me.ck세부.TabIndex = 132
    Me.ck세부.Text = "상담" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "상세" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "입력"
    Me.ck세부.UseVisualStyleBackColor = True
    '
    'bt과거검색이력
    '
    Me.bt과거검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt과거검색이력.Location = New System.Drawing.Point(8, 14)
    Me.bt과거검색이력.Name = "bt과거검색이력"
    Me.bt과거검색이력.Size = New System.Drawing.Size(20, 29)
    Me.bt과거검색이력.TabIndex = 131
    Me.bt과거검색이력.Text = "▼"
    '
    'bt전표삭제
    '
    Me.bt전표삭제.ForeColor = System.Drawing.Color.Red
    Me.bt전표삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt전표삭제.Location = New System.Drawing.Point(146, 84)
    Me.bt전표삭제.Name = "bt전표삭제"
    Me.bt전표삭제.Size = New System.Drawing.Size(37, 25)
    Me.bt전표삭제.TabIndex = 130
    Me.bt전표삭제.Text = "전표" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "삭제"
    '
    'bt전표수정
    '
    Me.bt전표수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt전표수정.Location = New System.Drawing.Point(186, 84)
    Me.bt전표수정.Name = "bt전표수정"
    Me.bt전표수정.Size = New System.Drawing.Size(37, 25)
    Me.bt전표수정.TabIndex = 129
    Me.bt전표수정.Text = "전표" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "수정"
    '
    'bt고객초기화
    '
    Me.bt고객초기화.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt고객초기화.Location = New System.Drawing.Point(141, 14)
    Me.bt고객초기화.Name = "bt고객초기화"
    Me.bt고객초기화.Size = New System.Drawing.Size(20, 29)
    Me.bt고객초기화.TabIndex = 128
    Me.bt고객초기화.Text = "☆"
    '
    'bt매출
    '
    Me.bt매출.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.bt매출.ForeColor = System.Drawing.Color.Red
    Me.bt매출.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt매출.Location = New System.Drawing.Point(225, 68)
    Me.bt매출.Name = "bt매출"
    Me.bt매출.Size = New System.Drawing.Size(37, 41)
    Me.bt매출.TabIndex = 116
    Me.bt매출.Text = "매출"
    '
    'bt등급
    '
    Me.bt등급.AutoSize = True
    Me.bt등급.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.bt등급.ForeColor = System.Drawing.Color.Red
    Me.bt등급.Location = New System.Drawing.Point(212, 51)
    Me.bt등급.Name = "bt등급"
    Me.bt등급.Size = New System.Drawing.Size(12, 13)
    Me.bt등급.TabIndex = 115
    Me.bt등급.Text = "E"
    '
    'lb기여금액
    '
    Me.lb기여금액.Location = New System.Drawing.Point(243, 50)
    Me.lb기여금액.Name = "lb기여금액"
    Me.lb기여금액.Size = New System.Drawing.Size(92, 17)
    Me.lb기여금액.TabIndex = 114
    Me.lb기여금액.Text = "고객금액"
    Me.lb기여금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'bt검색
    '
    Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
    Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt검색.Location = New System.Drawing.Point(213, 14)
    Me.bt검색.Name = "bt검색"
    Me.bt검색.Size = New System.Drawing.Size(42, 29)
    Me.bt검색.TabIndex = 89
    Me.bt검색.Text = "검색"
    '
    'tb거래처검색
    '
    Me.tb거래처검색.BackColor = System.Drawing.SystemColors.Window
    Me.tb거래처검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
    Me.tb거래처검색.Location = New System.Drawing.Point(32, 18)
    Me.tb거래처검색.Name = "tb거래처검색"
    Me.tb거래처검색.Size = New System.Drawing.Size(105, 21)
    Me.tb거래처검색.TabIndex = 0
    '
    'bt항목추가
    '
    Me.bt항목추가.Image = CType(resources.GetObject("bt항목추가.Image"), System.Drawing.Image)
    Me.bt항목추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt항목추가.Location = New System.Drawing.Point(297, 14)
    Me.bt항목추가.Name = "bt항목추가"
    Me.bt항목추가.Size = New System.Drawing.Size(42, 29)
    Me.bt항목추가.TabIndex = 103
    Me.bt항목추가.Text = "추가"
    '
    'bt항목수정
    '
    Me.bt항목수정.Image = CType(resources.GetObject("bt항목수정.Image"), System.Drawing.Image)
    Me.bt항목수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt항목수정.Location = New System.Drawing.Point(255, 14)
    Me.bt항목수정.Name = "bt항목수정"
    Me.bt항목수정.Size = New System.Drawing.Size(42, 29)
    Me.bt항목수정.TabIndex = 102
    Me.bt항목수정.Text = "수정"
    '
    'lb서비스내역
    '
    Me.lb서비스내역.AutoSize = True
    Me.lb서비스내역.Location = New System.Drawing.Point(8, 94)
    Me.lb서비스내역.Name = "lb서비스내역"
    Me.lb서비스내역.Size = New System.Drawing.Size(93, 12)
    Me.lb서비스내역.TabIndex = 108
    Me.lb서비스내역.Text = "서비스 내역 : "
    '
    'lb선택품목
    '
    Me.lb선택품목.AutoSize = True
    Me.lb선택품목.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.lb선택품목.ForeColor = System.Drawing.Color.Blue
    Me.lb선택품목.Location = New System.Drawing.Point(8, 66)
    Me.lb선택품목.Name = "lb선택품목"
    Me.lb선택품목.Size = New System.Drawing.Size(15, 13)
    Me.lb선택품목.TabIndex = 109
    Me.lb선택품목.Text = "□"
    '
    'lb선택거래처
    '
    Me.lb선택거래처.AutoSize = True
    Me.lb선택거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.lb선택거래처.Location = New System.Drawing.Point(8, 46)
    Me.lb선택거래처.Name = "lb선택거래처"
    Me.lb선택거래처.Size = New System.Drawing.Size(15, 13)
    Me.lb선택거래처.TabIndex = 110
    Me.lb선택거래처.Text = "□"
    '
    'tb서비스내역
    '
    Me.tb서비스내역.ImeMode = System.Windows.Forms.ImeMode.Hangul
    Me.tb서비스내역.Location = New System.Drawing.Point(8, 112)
    Me.tb서비스내역.Multiline = True
    Me.tb서비스내역.Name = "tb서비스내역"
    Me.tb서비스내역.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.tb서비스내역.Size = New System.Drawing.Size(328, 88)
    Me.tb서비스내역.TabIndex = 107
    '
    'bt상담기록
    '
    Me.bt상담기록.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.bt상담기록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt상담기록.Location = New System.Drawing.Point(302, 68)
    Me.bt상담기록.Name = "bt상담기록"
    Me.bt상담기록.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.bt상담기록.Size = New System.Drawing.Size(37, 41)
    Me.bt상담기록.TabIndex = 112
    Me.bt상담기록.Text = "상담"
    '
    'Fp거래처
    '
    Me.Fp거래처.AccessibleDescription = "Sheet1"
    Me.Fp거래처.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Fp거래처.Location = New System.Drawing.Point(0, 0)
    Me.Fp거래처.Name = "Fp거래처"
    Me.Fp거래처.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래처S})
    Me.Fp거래처.Size = New System.Drawing.Size(300, 208)
    Me.Fp거래처.TabIndex = 102
    TipAppearance3.BackColor = System.Drawing.SystemColors.Info
    TipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp거래처.TextTipAppearance = TipAppearance3
    '
    'Fp거래처S
    '
    Me.Fp거래처S.Reset()
    Me.Fp거래처S.SheetName = "Sheet1"
    Me.Fp거래처S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp거래처S.ColumnCount = 7
    Me.Fp거래처S.RowCount = 0
    Me.Fp거래처S.AutoUpdateNotes = True
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 0).Value = "고객명"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 1).Value = "2번"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 2).Value = "3번"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 3).Value = "실무번호"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 4).Value = "사업번호"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 5).Value = "FAX번호"
    Me.Fp거래처S.ColumnHeader.Cells.Get(0, 6).Value = "대표코드"
    Me.Fp거래처S.RowHeader.Columns.Default.Resizable = False
    Me.Fp거래처S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Timer_50ms
    '
    Me.Timer_50ms.Enabled = True
    Me.Timer_50ms.Interval = 50
    '
    'tb거래처정보
    '
    Me.tb거래처정보.Location = New System.Drawing.Point(10, 465)
    Me.tb거래처정보.Multiline = True
    Me.tb거래처정보.Name = "tb거래처정보"
    Me.tb거래처정보.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.tb거래처정보.Size = New System.Drawing.Size(344, 145)
    Me.tb거래처정보.TabIndex = 103
    '
    'Fp최근거래
    '
    Me.Fp최근거래.AccessibleDescription = "Sheet1"
    Me.Fp최근거래.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Fp최근거래.Location = New System.Drawing.Point(0, 0)
    Me.Fp최근거래.Name = "Fp최근거래"
    Me.Fp최근거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp최근거래S})
    Me.Fp최근거래.Size = New System.Drawing.Size(810, 208)
    Me.Fp최근거래.TabIndex = 104
    TipAppearance4.BackColor = System.Drawing.SystemColors.Info
    TipAppearance4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp최근거래.TextTipAppearance = TipAppearance4
    '
    'Fp최근거래S
    '
    Me.Fp최근거래S.Reset()
    Me.Fp최근거래S.SheetName = "Sheet1"
    Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp최근거래S.RowCount = 0
    Me.Fp최근거래S.AutoUpdateNotes = True
    Me.Fp최근거래S.RowHeader.Columns.Default.Resizable = False
    Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Fp품목
    '
    Me.Fp품목.AccessibleDescription = "Sheet1"
    Me.Fp품목.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Fp품목.Location = New System.Drawing.Point(360, 328)
    Me.Fp품목.Name = "Fp품목"
    Me.Fp품목.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp품목S})
    Me.Fp품목.Size = New System.Drawing.Size(234, 272)
    Me.Fp품목.TabIndex = 105
    TipAppearance1.BackColor = System.Drawing.SystemColors.Info
    TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp품목.TextTipAppearance = TipAppearance1
    '
    'Fp품목S
    '
    Me.Fp품목S.Reset()
    Me.Fp품목S.SheetName = "Sheet1"
    Me.Fp품목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp품목S.RowCount = 0
    Me.Fp품목S.AutoUpdateNotes = True
    Me.Fp품목S.RowHeader.Columns.Default.Resizable = False
    Me.Fp품목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Fp용지
    '
    Me.Fp용지.AccessibleDescription = "Sheet1"
    Me.Fp용지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Fp용지.Location = New System.Drawing.Point(600, 363)
    Me.Fp용지.Name = "Fp용지"
    Me.Fp용지.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp용지S})
    Me.Fp용지.Size = New System.Drawing.Size(514, 128)
    Me.Fp용지.TabIndex = 111
    TipAppearance2.BackColor = System.Drawing.SystemColors.Info
    TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp용지.TextTipAppearance = TipAppearance2
    '
    'Fp용지S
    '
    Me.Fp용지S.Reset()
    Me.Fp용지S.SheetName = "Sheet1"
    Me.Fp용지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp용지S.RowCount = 0
    Me.Fp용지S.AutoUpdateNotes = True
    Me.Fp용지S.RowHeader.Columns.Default.Resizable = False
    Me.Fp용지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'MainMenu1
    '
    Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
    '
    'MenuItem1
    '
    Me.MenuItem1.Index = 0
    Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm모바일웹, Me.ctm직원용업데이트, Me.ctm직원답변용메신저, Me.ctm직원게시판, Me.ctm서비스현황, Me.ctm통화량분포, Me.ctm전표찾기, Me.ctmLGDCS, Me.menu기타관리, Me.MenuItem7, Me.MenuItem2, Me.ctm프로젝트관리고객지원부, Me.ctm프로젝트관리기술영업부, Me.ctm프로젝트관리개발부, Me.MenuItem10, Me.MenuItem8, Me.ctmDB등록, Me.ctm용지승인, Me.ctm임시사용승인, Me.ctm패스워드해제, Me.ctm특수업종승인, Me.ctm랜승인, Me.ctmDB호스팅, Me.ctm공급받는자패스워드, Me.ctm소프트키인증ASP임대, Me.ctm스마트도장업로드, Me.ctmWEBID, Me.ctmWEB접속상태, Me.MenuItem5, Me.ctm기타승인윈용, Me.ctm특수업종윈용, Me.ctm패스워드해제윈용, Me.MenuItem3, Me.ctm다운로드, Me.ctm최근내역변경, Me.ctm최근내역삭제, Me.MenuItem4})
    Me.MenuItem1.Text = "업체관리"
    '
    'ctm모바일웹
    '
    Me.ctm모바일웹.Index = 0
    Me.ctm모바일웹.Text = "모바일웹"
    '
    'ctm직원용업데이트
    '
    Me.ctm직원용업데이트.Index = 1
    Me.ctm직원용업데이트.Text = "[직원용] 드림이 업데이트"
    '
    'ctm직원답변용메신저
    '
    Me.ctm직원답변용메신저.Index = 2
    Me.ctm직원답변용메신저.Text = "[모바일고객용] QnA답변 메신저(구형) : adodb 거부문제"
    '
    'ctm직원게시판
    '
    Me.ctm직원게시판.Index = 3
    Me.ctm직원게시판.Text = "직원용 불량/건의사항 게시판"
    '
    'ctm서비스현황
    '
    Me.ctm서비스현황.Index = 4
    Me.ctm서비스현황.Text = "고객 회원 검색 현황"
    '
    'ctm통화량분포
    '
    Me.ctm통화량분포.Index = 5
    Me.ctm통화량분포.Text = "클라우드 폰 통화량 분포"
    '
    'ctm전표찾기
    '
    Me.ctm전표찾기.Index = 6
    Me.ctm전표찾기.Text = "테스트입니다. 전표 찾기(영수증)"
    '
    'ctmLGDCS
    '
    Me.ctmLGDCS.Index = 7
    Me.ctmLGDCS.Text = "LGD-CS지원실 분류"
    '
    'menu기타관리
    '
    Me.menu기타관리.Index = 8
    Me.menu기타관리.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm버전업데이트, Me.ctm로그인화면선택기, Me.ctmLGDCS복사창, Me.ctm알디스리스트, Me.ctm홈피이벤트관리, Me.ctm매출집계표, Me.ctm앱서버단순오류체크, Me.ctm로그인공지이미지변경, Me.ctm윈유틸다운로드, Me.ctm근태현황, Me.ctm백업HomePage, Me.ctmSMS관리, Me.ctmeTax관리, Me.ctm인터넷팩스, Me.ctm클라우드백업관리통합, Me.ctm클라우드백업관리, Me.ctm클라우드이미지관리, Me.ctm고객등급표시, Me.ctm통화기록표시, Me.ctmKTPC폰관리페이지, Me.ctmKTCID테스트2018, Me.MenuItem6, Me.ctm볼링, Me.ctm이지팩스수신서비스, Me.ctm인증서데몬, Me.ctm공지문자일괄발송, Me.ctm타이머})
    Me.menu기타관리.Text = "▶ 기타 관리 도우미 ◀"
    '
    'ctm버전업데이트
    '
    Me.ctm버전업데이트.Index = 0
    Me.ctm버전업데이트.Text = "[직원용] 드림이 업데이트 공지"
    '
    'ctm로그인화면선택기
    '
    Me.ctm로그인화면선택기.Index = 1
    Me.ctm로그인화면선택기.Text = "LGD-CS지원실 로그인 화면 변경 (LOGIN창 변경)"
    '
    'ctmLGDCS복사창
    '
    Me.ctmLGDCS복사창.Index = 2
    Me.ctmLGDCS복사창.Text = "LGD-CS지원실 고객복사 (사용금지)"
    Me.ctmLGDCS복사창.Visible = False
    '
    'ctm알디스리스트
    '
    Me.ctm알디스리스트.Index = 3
    Me.ctm알디스리스트.Text = "[CS] 책임제 계약서 작성 - 서비스정책(알디스) 리스트공지"
    '
    'ctm홈피이벤트관리
    '
    Me.ctm홈피이벤트관리.Index = 4
    Me.ctm홈피이벤트관리.Text = "홈피 이벤트 직원용 관리"
    '
    'ctm매출집계표
    '
    Me.ctm매출집계표.Index = 5
    Me.ctm매출집계표.Text = "[관리] 매출 집계 관리 TEST"
    '
    'ctm앱서버단순오류체크
    '
    Me.ctm앱서버단순오류체크.Index = 6
    Me.ctm앱서버단순오류체크.Text = "[관리] 앱서버  단순 오류 체크 및 클라우드 폰"
    '
    'ctm로그인공지이미지변경
    '
    Me.ctm로그인공지이미지변경.Index = 7
    Me.ctm로그인공지이미지변경.Text = "[공지] 로그인 공지 이미지 변경"
    '
    'ctm윈유틸다운로드
    '
    Me.ctm윈유틸다운로드.Index = 8
    Me.ctm윈유틸다운로드.Text = "[프로그램] 윈유틸 다운로드 - WinUtils.exe"
    '
    'ctm근태현황
    '
    Me.ctm근태현황.Index = 9
    Me.ctm근태현황.Text = "근태관리 - 미구현"
    '
    'ctm백업HomePage
    '
    Me.ctm백업HomePage.Index = 10
    Me.ctm백업HomePage.Text = "[백업] HomePage"
    '
    'ctmSMS관리
    '
    Me.ctmSMS관리.Index = 11
    Me.ctmSMS관리.Text = "SMS 관리 - 최대 150건 / 대용량 발송"
    '
    'ctmeTax관리
    '
    Me.ctmeTax관리.Index = 12
    Me.ctmeTax관리.Text = "전자세금계산서 Japan ftp 접속"
    '
    'ctm인터넷팩스
    '
    Me.ctm인터넷팩스.Index = 13
    Me.ctm인터넷팩스.Text = "드림넷 팩스 바로가기html"
    '
    'ctm클라우드백업관리통합
    '
    Me.ctm클라우드백업관리통합.Index = 14
    Me.ctm클라우드백업관리통합.Text = "클라우드 백업관리(통합) TEST"
    '
    'ctm클라우드백업관리
    '
    Me.ctm클라우드백업관리.Index = 15
    Me.ctm클라우드백업관리.Text = "클라우드 백업관리 Ver1.0"
    '
    'ctm클라우드이미지관리
    '
    Me.ctm클라우드이미지관리.Index = 16
    Me.ctm클라우드이미지관리.Text = "클라우드 이미지 관리 (3층)"
    '
    'ctm고객등급표시
    '
    Me.ctm고객등급표시.Checked = True
    Me.ctm고객등급표시.Index = 17
    Me.ctm고객등급표시.Text = "[체크] 고객등급표시 / 고객금액 작동"
    '
    'ctm통화기록표시
    '
    Me.ctm통화기록표시.Index = 18
    Me.ctm통화기록표시.Text = "[체크] 클라우드 통화 기록(로고표시)"
    '
    'ctmKTPC폰관리페이지
    '
    Me.ctmKTPC폰관리페이지.Index = 19
    Me.ctmKTPC폰관리페이지.Text = "KT서버IP 입력 페이지(사내전용)"
    '
    'ctmKTCID테스트2018
    '
    Me.ctmKTCID테스트2018.Index = 20
    Me.ctmKTCID테스트2018.Text = "클라우드CID연동 테스트(최근버전) - KICC"
    '
    'MenuItem6
    '
    Me.MenuItem6.Index = 21
    Me.MenuItem6.Text = "※※※※※ 개발 정지 ※※※※※"
    '
    'ctm볼링
    '
    Me.ctm볼링.Index = 22
    Me.ctm볼링.Text = "[게임] 볼링"
    '
    'ctm이지팩스수신서비스
    '
    Me.ctm이지팩스수신서비스.Index = 23
    Me.ctm이지팩스수신서비스.Text = "[삭제전 대기] 이지팩스 수신 서비스"
    '
    'ctm인증서데몬
    '
    Me.ctm인증서데몬.Index = 24
    Me.ctm인증서데몬.Text = "[모바일] 인증서 데몬 (로드시 종료됨)"
    '
    'ctm공지문자일괄발송
    '
    Me.ctm공지문자일괄발송.Index = 25
    Me.ctm공지문자일괄발송.Text = "[기능] 클라우드 폰 홈피 공지 문자일괄발송"
    '
    'ctm타이머
    '
    Me.ctm타이머.Index = 26
    Me.ctm타이머.Text = "=============== 타이머 ================"
    '
    'MenuItem7
    '
    Me.MenuItem7.Index = 9
    Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm대구정기교육관리})
    Me.MenuItem7.Text = "[프로젝트] RS시리즈"
    '
    'ctm대구정기교육관리
    '
    Me.ctm대구정기교육관리.Index = 0
    Me.ctm대구정기교육관리.Text = "대구정기교육관리 - RSQD30/50  (2016.05.01~2016.12.31) 종료 준비"
    '
    'MenuItem2
    '
    Me.MenuItem2.Index = 10
    Me.MenuItem2.Text = "********* 프로젝트 관리용 ********"
    '
    'ctm프로젝트관리고객지원부
    '
    Me.ctm프로젝트관리고객지원부.Index = 11
    Me.ctm프로젝트관리고객지원부.Text = "프로젝트 관리 - 고객지원부 작업용"
    '
    'ctm프로젝트관리기술영업부
    '
    Me.ctm프로젝트관리기술영업부.Index = 12
    Me.ctm프로젝트관리기술영업부.Text = "프로젝트 관리 - 개발/기술영업부 작업용"
    '
    'ctm프로젝트관리개발부
    '
    Me.ctm프로젝트관리개발부.Index = 13
    Me.ctm프로젝트관리개발부.Text = "프로젝트 관리 - 개발부 작업용"
    '
    'MenuItem10
    '
    Me.MenuItem10.Index = 14
    Me.MenuItem10.Text = "※※※※※※※※※※※※※※"
    '
    'MenuItem8
    '
    Me.MenuItem8.Index = 15
    Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm로그인화면테스트, Me.ctm가비아서버, Me.ctmSMS테스트, Me.ctmKTPC폰서비스, Me.ctmPDA테스트, Me.ctmGraphTest, Me.ctm웹서비스테스트, Me.ctmKicc2015테스트, Me.ctm전자충전카드결제테스트, Me.ctm전자충전카드결제테스트2, Me.ctmPOST방식테스트, Me.ctm웹서비스key디코딩})
    Me.MenuItem8.Text = "테스트 하기"
    '
    'ctm로그인화면테스트
    '
    Me.ctm로그인화면테스트.Index = 0
    Me.ctm로그인화면테스트.Text = "로그인 화면 테스트"
    '
    'ctm가비아서버
    '
    Me.ctm가비아서버.Index = 1
    Me.ctm가비아서버.Text = "LGD-CS지원실 가비아 주석화면"
    Me.ctm가비아서버.Visible = False
    '
    'ctmSMS테스트
    '
    Me.ctmSMS테스트.Index = 2
    Me.ctmSMS테스트.Text = "SMS 테스트!"
    '
    'ctmKTPC폰서비스
    '
    Me.ctmKTPC폰서비스.Index = 3
    Me.ctmKTPC폰서비스.Text = "KTPC폰서비스 테스트!"
    '
    'ctmPDA테스트
    '
    Me.ctmPDA테스트.Index = 4
    Me.ctmPDA테스트.Text = "PDA테스트 (UDP)-수정필요"
    '
    'ctmGraphTest
    '
    Me.ctmGraphTest.Index = 5
    Me.ctmGraphTest.Text = "OpenGL테스트"
    '
    'ctm웹서비스테스트
    '
    Me.ctm웹서비스테스트.Index = 6
    Me.ctm웹서비스테스트.Text = "웹서비스테스트 (npki방식)"
    '
    'ctmKicc2015테스트
    '
    Me.ctmKicc2015테스트.Index = 7
    Me.ctmKicc2015테스트.Text = "KICC 테스트 (2015.03)"
    '
    'ctm전자충전카드결제테스트
    '
    Me.ctm전자충전카드결제테스트.Index = 8
    Me.ctm전자충전카드결제테스트.Text = "(KICC)전자충전카드결제테스트_예:핫머니"
    '
    'ctm전자충전카드결제테스트2
    '
    Me.ctm전자충전카드결제테스트2.Index = 9
    Me.ctm전자충전카드결제테스트2.Text = "(타계정)전자충전카드결제테스트 (다른 상점)"
    '
    'ctmPOST방식테스트
    '
    Me.ctmPOST방식테스트.Index = 10
    Me.ctmPOST방식테스트.Text = "http 웹접속 테스트 (POST방식?)"
    '
    'ctm웹서비스key디코딩
    '
    Me.ctm웹서비스key디코딩.Index = 11
    Me.ctm웹서비스key디코딩.Text = "웹서비스key코드 확인하기 해독!"
    '
    'ctmDB등록
    '
    Me.ctmDB등록.Index = 16
    Me.ctmDB등록.Text = "개발부 전용 원격 지원"
    '
    'ctm용지승인
    '
    Me.ctm용지승인.Index = 17
    Me.ctm용지승인.Text = "ASP 버전 승인 방법"
    '
    'ctm임시사용승인
    '
    Me.ctm임시사용승인.Index = 18
    Me.ctm임시사용승인.Text = "서년(4dc) 확인방법 - 신규 ASP 버전"
    '
    'ctm패스워드해제
    '
    Me.ctm패스워드해제.Index = 19
    Me.ctm패스워드해제.Text = "메인 패스워드 수동 해제 방법  ( ASP / LAN )"
    '
    'ctm특수업종승인
    '
    Me.ctm특수업종승인.Index = 20
    Me.ctm특수업종승인.Text = "특수 업종 승인 ( ASP 버전과 동일 )"
    '
    'ctm랜승인
    '
    Me.ctm랜승인.Index = 21
    Me.ctm랜승인.Text = "랜버전 승인 방법"
    '
    'ctmDB호스팅
    '
    Me.ctmDB호스팅.Index = 22
    Me.ctmDB호스팅.Text = "  고객 체납 리스트 만들기"
    '
    'ctm공급받는자패스워드
    '
    Me.ctm공급받는자패스워드.Index = 23
    Me.ctm공급받는자패스워드.Text = "공인인증서 패스워드 초기화"
    '
    'ctm소프트키인증ASP임대
    '
    Me.ctm소프트키인증ASP임대.Index = 24
    Me.ctm소프트키인증ASP임대.Text = "소프트키 승인"
    '
    'ctm스마트도장업로드
    '
    Me.ctm스마트도장업로드.Index = 25
    Me.ctm스마트도장업로드.Text = "청구서 작업"
    '
    'ctmWEBID
    '
    Me.ctmWEBID.Index = 26
    Me.ctmWEBID.Text = "ASP / WEB USER_ID 조정"
    '
    'ctmWEB접속상태
    '
    Me.ctmWEB접속상태.Index = 27
    Me.ctmWEB접속상태.Text = "기본세팅  ( WEB WINDOWS 웹사이트 설정 )"
    '
    'MenuItem5
    '
    Me.MenuItem5.Index = 28
    Me.MenuItem5.Text = "WIN 버전 승인"
    '
    'ctm기타승인윈용
    '
    Me.ctm기타승인윈용.Index = 29
    Me.ctm기타승인윈용.Text = "기타승인(WIN)"
    '
    'ctm특수업종윈용
    '
    Me.ctm특수업종윈용.Index = 30
    Me.ctm특수업종윈용.Text = "특수업종(WIN)"
    '
    'ctm패스워드해제윈용
    '
    Me.ctm패스워드해제윈용.Index = 31
    Me.ctm패스워드해제윈용.Text = "패스워드해제(WIN)"
    '
    'MenuItem3
    '
    Me.MenuItem3.Index = 32
    Me.MenuItem3.Text = "  Setupmaker  "
    '
    'ctm다운로드
    '
    Me.ctm다운로드.Index = 33
    Me.ctm다운로드.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmASP_log, Me.ctmPDA, Me.ctm서비스통계, Me.ctm다운로드새읽기, Me.ctm다운로드오늘, Me.ctm다운로드전체, Me.ctm다운로드신규, Me.ctm다운로드데모, Me.ctm다운로드데모신버전, Me.ctm다운로드BIOS, Me.ctm테스트})
    Me.ctm다운로드.Text = "******** ASP LOG 다운로드 ***********"
    '
    'ctmASP_log
    '
    Me.ctmASP_log.Index = 0
    Me.ctmASP_log.Text = "* ASP_Log.exe"
    '
    'ctmPDA
    '
    Me.ctmPDA.Index = 1
    Me.ctmPDA.Text = "* WinCE 21.exe - older."
    '
    'ctm서비스통계
    '
    Me.ctm서비스통계.Index = 2
    Me.ctm서비스통계.Text = "ASP 서비스 통계"
    '
    'ctm다운로드새읽기
    '
    Me.ctm다운로드새읽기.Index = 3
    Me.ctm다운로드새읽기.Text = "정식 NEW_VERSION (복사식)"
    '
    'ctm다운로드오늘
    '
    Me.ctm다운로드오늘.Index = 4
    Me.ctm다운로드오늘.Text = "위닉스 버전 (pc비사용)"
    '
    'ctm다운로드전체
    '
    Me.ctm다운로드전체.Index = 5
    Me.ctm다운로드전체.Text = "WIN 버전 (삭제예정)"
    '
    'ctm다운로드신규
    '
    Me.ctm다운로드신규.Index = 6
    Me.ctm다운로드신규.Text = "ASP 버전(삭제예정)"
    '
    'ctm다운로드데모
    '
    Me.ctm다운로드데모.Index = 7
    Me.ctm다운로드데모.Text = "DEMO 버전 다운로드"
    '
    'ctm다운로드데모신버전
    '
    Me.ctm다운로드데모신버전.Index = 8
    Me.ctm다운로드데모신버전.Text = "DEMO 버전 신규 다운로드"
    '
    'ctm다운로드BIOS
    '
    Me.ctm다운로드BIOS.Index = 9
    Me.ctm다운로드BIOS.Text = "BIOS 업데이트 다운"
    '
    'ctm테스트
    '
    Me.ctm테스트.Index = 10
    Me.ctm테스트.Text = "뉴버전 테스트"
    '
    'ctm최근내역변경
    '
    Me.ctm최근내역변경.Index = 34
    Me.ctm최근내역변경.Text = "최근 검색 고객 변경 +"
    '
    'ctm최근내역삭제
    '
    Me.ctm최근내역삭제.Index = 35
    Me.ctm최근내역삭제.Text = "이 창의 내역 전체 삭제"
    '
    'MenuItem4
    '
    Me.MenuItem4.Index = 36
    Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmMAC추가, Me.ctmMAC삭제, Me.ctm닷넷등록정보삭제, Me.ctm닷넷등록정보검색일치, Me.ctm사용자정보})
    Me.MenuItem4.Text = "닷넷 실행에러 수정"
    '
    'ctmMAC추가
    '
    Me.ctmMAC추가.Index = 0
    Me.ctmMAC추가.Text = "MAC ADDRESS 추가"
    '
    'ctmMAC삭제
    '
    Me.ctmMAC삭제.Index = 1
    Me.ctmMAC삭제.Text = "MAC ADDRESS 삭제"
    '
    'ctm닷넷등록정보삭제
    '
    Me.ctm닷넷등록정보삭제.Index = 2
    Me.ctm닷넷등록정보삭제.Text = "닷넷 셋업 등록정보 삭제"
    '
    'ctm닷넷등록정보검색일치
    '
    Me.ctm닷넷등록정보검색일치.Index = 3
    Me.ctm닷넷등록정보검색일치.Text = "닷넷 등록정보 검색 일치하는 항목 개별삭제"
    '
    'ctm사용자정보
    '
    Me.ctm사용자정보.Index = 4
    Me.ctm사용자정보.Text = "사용자 정보(장치 관리자에 있음)"
    '
    'tb거래처다운
    '
    Me.tb거래처다운.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.tb거래처다운.Location = New System.Drawing.Point(10, 611)
    Me.tb거래처다운.Multiline = True
    Me.tb거래처다운.Name = "tb거래처다운"
    Me.tb거래처다운.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.tb거래처다운.Size = New System.Drawing.Size(344, 26)
    Me.tb거래처다운.TabIndex = 112
    '
    'Fp메신저
    '
    Me.Fp메신저.AccessibleDescription = "Sheet1"
    Me.Fp메신저.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Fp메신저.Location = New System.Drawing.Point(600, 208)
    Me.Fp메신저.Name = "Fp메신저"
    Me.Fp메신저.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp메신저S})
    Me.Fp메신저.Size = New System.Drawing.Size(514, 154)
    Me.Fp메신저.TabIndex = 113
    TipAppearance5.BackColor = System.Drawing.SystemColors.Info
    TipAppearance5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp메신저.TextTipAppearance = TipAppearance5
    '
    'Fp메신저S
    '
    Me.Fp메신저S.Reset()
    Me.Fp메신저S.SheetName = "Sheet1"
    Me.Fp메신저S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp메신저S.RowCount = 0
    Me.Fp메신저S.AutoUpdateNotes = True
    Me.Fp메신저S.RowHeader.Columns.Default.Resizable = False
    Me.Fp메신저S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'Timer_250ms
    '
    Me.Timer_250ms.Enabled = True
    Me.Timer_250ms.Interval = 250
    '
    'Timer_2sec
    '
    Me.Timer_2sec.Interval = 2000
    '
    'StatusBar1
    '
    Me.StatusBar1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.StatusBar1.Location = New System.Drawing.Point(0, 638)
    Me.StatusBar1.Name = "StatusBar1"
    Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
    Me.StatusBar1.ShowPanels = True
    Me.StatusBar1.Size = New System.Drawing.Size(1114, 22)
    Me.StatusBar1.TabIndex = 114
    '
    'StatusBarPanel1
    '
    Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
    Me.StatusBarPanel1.Name = "StatusBarPanel1"
    Me.StatusBarPanel1.Width = 897
    '
    'StatusBarPanel2
    '
    Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
    Me.StatusBarPanel2.Name = "StatusBarPanel2"
    Me.StatusBarPanel2.Width = 200
    '
    'bt용지승인
    '
    Me.bt용지승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt용지승인.Location = New System.Drawing.Point(360, 216)
    Me.bt용지승인.Name = "bt용지승인"
    Me.bt용지승인.Size = New System.Drawing.Size(37, 29)
    Me.bt용지승인.TabIndex = 115
    Me.bt용지승인.Text = "기타"
    Me.bt용지승인.UseVisualStyleBackColor = False
    '
    'btVIP특수
    '
    Me.btVIP특수.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btVIP특수.Location = New System.Drawing.Point(443, 216)
    Me.btVIP특수.Name = "btVIP특수"
    Me.btVIP특수.Size = New System.Drawing.Size(37, 29)
    Me.btVIP특수.TabIndex = 116
    Me.btVIP특수.Text = "특수"
    '
    'btLAN승인
    '
    Me.btLAN승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btLAN승인.Location = New System.Drawing.Point(521, 216)
    Me.btLAN승인.Name = "btLAN승인"
    Me.btLAN승인.Size = New System.Drawing.Size(37, 29)
    Me.btLAN승인.TabIndex = 117
    Me.btLAN승인.Text = "LAN"
    '
    'btASP승인
    '
    Me.btASP승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btASP승인.Location = New System.Drawing.Point(359, 254)
    Me.btASP승인.Name = "btASP승인"
    Me.btASP승인.Size = New System.Drawing.Size(37, 29)
    Me.btASP승인.TabIndex = 118
    Me.btASP승인.Text = "기본"
    '
    'bt임시승인
    '
    Me.bt임시승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt임시승인.Location = New System.Drawing.Point(443, 254)
    Me.bt임시승인.Name = "bt임시승인"
    Me.bt임시승인.Size = New System.Drawing.Size(37, 29)
    Me.bt임시승인.TabIndex = 119
    Me.bt임시승인.Text = "임시"
    '
    'bt전표찾기
    '
    Me.bt전표찾기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt전표찾기.Location = New System.Drawing.Point(521, 254)
    Me.bt전표찾기.Name = "bt전표찾기"
    Me.bt전표찾기.Size = New System.Drawing.Size(37, 29)
    Me.bt전표찾기.TabIndex = 120
    Me.bt전표찾기.Text = "전표"
    '
    'bt공급받는자패스워드
    '
    Me.bt공급받는자패스워드.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt공급받는자패스워드.Location = New System.Drawing.Point(580, 267)
    Me.bt공급받는자패스워드.Name = "bt공급받는자패스워드"
    Me.bt공급받는자패스워드.Size = New System.Drawing.Size(64, 29)
    Me.bt공급받는자패스워드.TabIndex = 123
    Me.bt공급받는자패스워드.Text = "공인인증"
    Me.bt공급받는자패스워드.Visible = False
    '
    'bt직원게시판
    '
    Me.bt직원게시판.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt직원게시판.Location = New System.Drawing.Point(521, 290)
    Me.bt직원게시판.Name = "bt직원게시판"
    Me.bt직원게시판.Size = New System.Drawing.Size(37, 29)
    Me.bt직원게시판.TabIndex = 122
    Me.bt직원게시판.Text = "게시"
    '
    'btDB호스팅
    '
    Me.btDB호스팅.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btDB호스팅.Location = New System.Drawing.Point(360, 291)
    Me.btDB호스팅.Name = "btDB호스팅"
    Me.btDB호스팅.Size = New System.Drawing.Size(36, 29)
    Me.btDB호스팅.TabIndex = 121
    Me.btDB호스팅.Text = "면제"
    '
    'bt맥추가
    '
    Me.bt맥추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt맥추가.Location = New System.Drawing.Point(557, 290)
    Me.bt맥추가.Name = "bt맥추가"
    Me.bt맥추가.Size = New System.Drawing.Size(37, 29)
    Me.bt맥추가.TabIndex = 124
    Me.bt맥추가.Text = "맥추가"
    '
    'SplitContainer1
    '
    Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SplitContainer1.Location = New System.Drawing.Point(0, 2)
    Me.SplitContainer1.Name = "SplitContainer1"
    '
    'SplitContainer1.Panel1
    '
    Me.SplitContainer1.Panel1.Controls.Add(Me.Fp거래처)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.Fp최근거래)
    Me.SplitContainer1.Size = New System.Drawing.Size(1114, 208)
    Me.SplitContainer1.SplitterDistance = 300
    Me.SplitContainer1.TabIndex = 125
    '
    'bt메신저
    '
    Me.bt메신저.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt메신저.Location = New System.Drawing.Point(443, 291)
    Me.bt메신저.Name = "bt메신저"
    Me.bt메신저.Size = New System.Drawing.Size(37, 29)
    Me.bt메신저.TabIndex = 126
    Me.bt메신저.Text = "메신저"
    '
    'NotifyIcon1
    '
    Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
    Me.NotifyIcon1.Text = "NotifyIcon1"
    '
    'btMY전표
    '
    Me.btMY전표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btMY전표.Location = New System.Drawing.Point(557, 255)
    Me.btMY전표.Name = "btMY전표"
    Me.btMY전표.Size = New System.Drawing.Size(37, 29)
    Me.btMY전표.TabIndex = 127
    Me.btMY전표.Text = "전표"
    '
    'ContextMenu1
    '
    Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm송장조회})
    '
    'ctm송장조회
    '
    Me.ctm송장조회.Index = 0
    Me.ctm송장조회.Text = "송장번호조회"
    '
    'ct최근검색처
    '
    Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10, Me.ctm최근검색11, Me.ctm최근검색12, Me.ctm최근검색13, Me.ctm최근검색14, Me.ctm최근검색15, Me.ctm최근검색16, Me.ctm최근검색17, Me.ctm최근검색18, Me.ctm최근검색19, Me.ctm최근검색20})
    '
    'ctm최근검색1
    '
    Me.ctm최근검색1.Checked = True
    Me.ctm최근검색1.Index = 0
    Me.ctm최근검색1.Text = "최근검색 (1)"
    '
    'ctm최근검색2
    '
    Me.ctm최근검색2.Index = 1
    Me.ctm최근검색2.Text = "최근검색 (2)"
    '
    'ctm최근검색3
    '
    Me.ctm최근검색3.Index = 2
    Me.ctm최근검색3.Text = "최근검색 (3)"
    '
    'ctm최근검색4
    '
    Me.ctm최근검색4.Index = 3
    Me.ctm최근검색4.Text = "최근검색 (4)"
    '
    'ctm최근검색5
    '
    Me.ctm최근검색5.Index = 4
    Me.ctm최근검색5.Text = "최근검색 (5)"
    '
    'ctm최근검색6
    '
    Me.ctm최근검색6.Index = 5
    Me.ctm최근검색6.Text = "최근검색 (6)"
    '
    'ctm최근검색7
    '
    Me.ctm최근검색7.Index = 6
    Me.ctm최근검색7.Text = "최근검색 (7)"
    '
    'ctm최근검색8
    '
    Me.ctm최근검색8.Index = 7
    Me.ctm최근검색8.Text = "최근검색 (8)"
    '
    'ctm최근검색9
    '
    Me.ctm최근검색9.Index = 8
    Me.ctm최근검색9.Text = "최근검색 (9)"
    '
    'ctm최근검색10
    '
    Me.ctm최근검색10.Index = 9
    Me.ctm최근검색10.Text = "최근검색 (10)"
    '
    'ctm최근검색11
    '
    Me.ctm최근검색11.Index = 10
    Me.ctm최근검색11.Text = "최근검색 (11)"
    '
    'ctm최근검색12
    '
    Me.ctm최근검색12.Index = 11
    Me.ctm최근검색12.Text = "최근검색 (12)"
    '
    'ctm최근검색13
    '
    Me.ctm최근검색13.Index = 12
    Me.ctm최근검색13.Text = "최근검색 (13)"
    '
    'ctm최근검색14
    '
    Me.ctm최근검색14.Index = 13
    Me.ctm최근검색14.Text = "최근검색 (14)"
    '
    'ctm최근검색15
    '
    Me.ctm최근검색15.Index = 14
    Me.ctm최근검색15.Text = "최근검색 (15)"
    '
    'ctm최근검색16
    '
    Me.ctm최근검색16.Index = 15
    Me.ctm최근검색16.Text = "최근검색 (16)"
    '
    'ctm최근검색17
    '
    Me.ctm최근검색17.Index = 16
    Me.ctm최근검색17.Text = "최근검색 (17)"
    '
    'ctm최근검색18
    '
    Me.ctm최근검색18.Index = 17
    Me.ctm최근검색18.Text = "최근검색 (18)"
    '
    'ctm최근검색19
    '
    Me.ctm최근검색19.Index = 18
    Me.ctm최근검색19.Text = "최근검색 (19)"
    '
    'ctm최근검색20
    '
    Me.ctm최근검색20.Index = 19
    Me.ctm최근검색20.Text = "최근검색 (20)"
    '
    'bt팩스
    '
    Me.bt팩스.ForeColor = System.Drawing.Color.Blue
    Me.bt팩스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt팩스.Location = New System.Drawing.Point(480, 254)
    Me.bt팩스.Name = "bt팩스"
    Me.bt팩스.Size = New System.Drawing.Size(37, 29)
    Me.bt팩스.TabIndex = 128
    Me.bt팩스.Text = "팩스"
    '
    'bt주문
    '
    Me.bt주문.ForeColor = System.Drawing.Color.Green
    Me.bt주문.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt주문.Location = New System.Drawing.Point(480, 291)
    Me.bt주문.Name = "bt주문"
    Me.bt주문.Size = New System.Drawing.Size(37, 29)
    Me.bt주문.TabIndex = 129
    Me.bt주문.Text = "주문"
    '
    'CdUnZipNET1
    '
    Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.DUZ_EXTRACT
    Me.CdUnZipNET1.AllQuiet = False
    Me.CdUnZipNET1.BackgroundProcessFlag = False
    Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
    Me.CdUnZipNET1.DecryptCode = ""
    Me.CdUnZipNET1.DecryptFlag = False
    Me.CdUnZipNET1.Destination = ""
    Me.CdUnZipNET1.DiagnosticFlag = False
    Me.CdUnZipNET1.ErrorCode = CDUnZipNET.UNZIPRESPONSE.UZE_OK
    Me.CdUnZipNET1.ExtProgTitle = ""
    Me.CdUnZipNET1.Filespec = ""
    Me.CdUnZipNET1.FreshenFlag = False
    Me.CdUnZipNET1.MajorStatusFlag = False
    Me.CdUnZipNET1.MemoryBlock = Nothing
    Me.CdUnZipNET1.MemoryBlockSize = 0
    Me.CdUnZipNET1.MemoryBlockSizeH = 0
    Me.CdUnZipNET1.MessageCallbackFlag = False
    Me.CdUnZipNET1.MinorStatusFlag = False
    Me.CdUnZipNET1.NoDirectoryItemsFlag = False
    Me.CdUnZipNET1.NoDirectoryNamesFlag = False
    Me.CdUnZipNET1.OverwriteFlag = False
    Me.CdUnZipNET1.QuietFlag = False
    Me.CdUnZipNET1.RecurseFlag = False
    Me.CdUnZipNET1.RenameCallbackFlag = False
    Me.CdUnZipNET1.ReturnCount = 0
    Me.CdUnZipNET1.ReturnString = ""
    Me.CdUnZipNET1.StartingOffset = 0
    Me.CdUnZipNET1.StartingOffsetH = 0
    Me.CdUnZipNET1.TestFlag = False
    Me.CdUnZipNET1.UnZIPIndex = -1
    Me.CdUnZipNET1.UnZIPString = ""
    Me.CdUnZipNET1.UnZIPStringOffset = 0
    Me.CdUnZipNET1.UnZIPStringOffsetH = 0
    Me.CdUnZipNET1.UnZIPStringSize = 0
    Me.CdUnZipNET1.UnZIPStringSizeH = 0
    Me.CdUnZipNET1.UnzipSubOptions = CDUnZipNET.UNZIPSUBOPTION.USO_No_SubOption
    Me.CdUnZipNET1.UnzipSubOptions2 = CDUnZipNET.UNZIPSUBOPTION2.USO2_No_SubOption
    Me.CdUnZipNET1.UpdateFlag = False
    Me.CdUnZipNET1.UseEncodedBinary = False
    Me.CdUnZipNET1.WaitSeconds = 0
    Me.CdUnZipNET1.zi_attr = 0
    Me.CdUnZipNET1.zi_cMethod = CType(0, Short)
    Me.CdUnZipNET1.zi_cOption = CType(0, Short)
    Me.CdUnZipNET1.zi_cPathType = CType(0, Short)
    Me.CdUnZipNET1.zi_crc_32 = 0
    Me.CdUnZipNET1.zi_cSize = 0
    Me.CdUnZipNET1.zi_cSizeHighPart = 0
    Me.CdUnZipNET1.zi_DateTime = ""
    Me.CdUnZipNET1.zi_DateTimeEx = ""
    Me.CdUnZipNET1.zi_ExtVersion = 0
    Me.CdUnZipNET1.zi_FileName = ""
    Me.CdUnZipNET1.zi_Index = 0
    Me.CdUnZipNET1.zi_oSize = 0
    Me.CdUnZipNET1.zi_oSizeHighPart = 0
    Me.CdUnZipNET1.zi_resv1 = 0
    Me.CdUnZipNET1.ZIPFile = ""
    '
    'tm고객지원부
    '
    Me.tm고객지원부.Interval = 1000
    '
    'tm영업부
    '
    Me.tm영업부.Interval = 1000
    '
    'bt영업부
    '
    Me.bt영업부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.bt영업부.BackColor = System.Drawing.Color.White
    Me.bt영업부.Location = New System.Drawing.Point(544, 601)
    Me.bt영업부.Name = "bt영업부"
    Me.bt영업부.Size = New System.Drawing.Size(50, 35)
    Me.bt영업부.TabIndex = 131
    Me.bt영업부.TabStop = False
    Me.bt영업부.Text = "영업부"
    Me.bt영업부.UseVisualStyleBackColor = False
    '
    'bt고객지원부
    '
    Me.bt고객지원부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.bt고객지원부.BackColor = System.Drawing.Color.White
    Me.bt고객지원부.Location = New System.Drawing.Point(359, 601)
    Me.bt고객지원부.Name = "bt고객지원부"
    Me.bt고객지원부.Size = New System.Drawing.Size(50, 35)
    Me.bt고객지원부.TabIndex = 130
    Me.bt고객지원부.TabStop = False
    Me.bt고객지원부.Text = "고객지원부"
    Me.bt고객지원부.UseVisualStyleBackColor = False
    '
    'bt입금확인
    '
    Me.bt입금확인.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.bt입금확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt입금확인.Location = New System.Drawing.Point(557, 216)
    Me.bt입금확인.Name = "bt입금확인"
    Me.bt입금확인.Size = New System.Drawing.Size(37, 29)
    Me.bt입금확인.TabIndex = 132
    Me.bt입금확인.Text = "입금"
    '
    'Fp계산서
    '
    Me.Fp계산서.AccessibleDescription = ""
    Me.Fp계산서.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Fp계산서.Location = New System.Drawing.Point(600, 491)
    Me.Fp계산서.Name = "Fp계산서"
    Me.Fp계산서.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp계산서S})
    Me.Fp계산서.Size = New System.Drawing.Size(514, 146)
    Me.Fp계산서.TabIndex = 133
    TipAppearance6.BackColor = System.Drawing.SystemColors.Info
    TipAppearance6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp계산서.TextTipAppearance = TipAppearance6
    '
    'Fp계산서S
    '
    Me.Fp계산서S.Reset()
    Me.Fp계산서S.SheetName = "Sheet1"
    Me.Fp계산서S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fp계산서S.RowCount = 0
    Me.Fp계산서S.AutoUpdateNotes = True
    Me.Fp계산서S.RowHeader.Columns.Default.Resizable = False
    Me.Fp계산서S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'btSync
    '
    Me.btSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btSync.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btSync.Location = New System.Drawing.Point(1068, 615)
    Me.btSync.Name = "btSync"
    Me.btSync.Size = New System.Drawing.Size(46, 22)
    Me.btSync.TabIndex = 134
    Me.btSync.Text = "Sync"
    '
    'ck사업번호
    '
    Me.ck사업번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ck사업번호.AutoSize = True
    Me.ck사업번호.Checked = True
    Me.ck사업번호.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ck사업번호.Location = New System.Drawing.Point(994, 346)
    Me.ck사업번호.Name = "ck사업번호"
    Me.ck사업번호.Size = New System.Drawing.Size(120, 16)
    Me.ck사업번호.TabIndex = 135
    Me.ck사업번호.Text = "사업번호 표시 유무"
    Me.ck사업번호.UseVisualStyleBackColor = True
    '
    'tb거래처비고
    '
    Me.tb거래처비고.ForeColor = System.Drawing.Color.Red
    Me.tb거래처비고.Location = New System.Drawing.Point(10, 422)
    Me.tb거래처비고.Name = "tb거래처비고"
    Me.tb거래처비고.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.tb거래처비고.Size = New System.Drawing.Size(344, 21)
    Me.tb거래처비고.TabIndex = 136
    '
    'btDCS
    '
    Me.btDCS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btDCS.Location = New System.Drawing.Point(399, 254)
    Me.btDCS.Name = "btDCS"
    Me.btDCS.Size = New System.Drawing.Size(40, 29)
    Me.btDCS.TabIndex = 137
    Me.btDCS.Text = "DCS"
    '
    'bt교육
    '
    Me.bt교육.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt교육.Location = New System.Drawing.Point(480, 216)
    Me.bt교육.Name = "bt교육"
    Me.bt교육.Size = New System.Drawing.Size(37, 29)
    Me.bt교육.TabIndex = 138
    Me.bt교육.Text = "교육"
    '
    'bt포인트
    '
    Me.bt포인트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt포인트.Location = New System.Drawing.Point(399, 291)
    Me.bt포인트.Name = "bt포인트"
    Me.bt포인트.Size = New System.Drawing.Size(40, 29)
    Me.bt포인트.TabIndex = 139
    Me.bt포인트.Text = "보상"
    '
    'ct거래처추가팝업
    '
    Me.ct거래처추가팝업.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm신규거래처추가, Me.ctm기존거래처복사})
    '
    'ctm신규거래처추가
    '
    Me.ctm신규거래처추가.Index = 0
    Me.ctm신규거래처추가.Text = "새로운 고객 추가"
    '
    'ctm기존거래처복사
    '
    Me.ctm기존거래처복사.Index = 1
    Me.ctm기존거래처복사.Text = "기존고객 복사후 추가(기본정보만)"
    '
    'bt연수
    '
    Me.bt연수.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt연수.Location = New System.Drawing.Point(400, 216)
    Me.bt연수.Name = "bt연수"
    Me.bt연수.Size = New System.Drawing.Size(39, 29)
    Me.bt연수.TabIndex = 140
    Me.bt연수.Text = "연수"
    Me.bt연수.UseVisualStyleBackColor = False
    '
    'ctQnA팝업
    '
    Me.ctQnA팝업.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmQnA전체, Me.ctmQnA선택거래처})
    '
    'ctmQnA전체
    '
    Me.ctmQnA전체.Index = 0
    Me.ctmQnA전체.Text = "질문답변 전체확인w-i"
    '
    'ctmQnA선택거래처
    '
    Me.ctmQnA선택거래처.Index = 1
    Me.ctmQnA선택거래처.Text = "선택거래처 질문답변 확인"
    '
    'ct주문보조메뉴
    '
    Me.ct주문보조메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm신규용지주문작성, Me.ctm신규전자충전작성})
    '
    'ctm신규용지주문작성
    '
    Me.ctm신규용지주문작성.Index = 0
    Me.ctm신규용지주문작성.Text = "신규 [용지] 주문작성"
    '
    'ctm신규전자충전작성
    '
    Me.ctm신규전자충전작성.Index = 1
    Me.ctm신규전자충전작성.Text = "신규 [전자충전] 주문작성"
    '
    'ck고속모드
    '
    Me.ck고속모드.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ck고속모드.Location = New System.Drawing.Point(443, 611)
    Me.ck고속모드.Name = "ck고속모드"
    Me.ck고속모드.Size = New System.Drawing.Size(72, 16)
    Me.ck고속모드.TabIndex = 141
    Me.ck고속모드.Text = "고속 모드"
    Me.ck고속모드.UseVisualStyleBackColor = True
    Me.ck고속모드.Visible = False
    '
    'cb단답형
    '
    Me.cb단답형.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cb단답형.Location = New System.Drawing.Point(10, 444)
    Me.cb단답형.MaxDropDownItems = 40
    Me.cb단답형.Name = "cb단답형"
    Me.cb단답형.Size = New System.Drawing.Size(344, 20)
    Me.cb단답형.TabIndex = 142
    '
    'bt일정
    '
    Me.bt일정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.bt일정.Location = New System.Drawing.Point(107, 84)
    Me.bt일정.Name = "bt일정"
    Me.bt일정.Size = New System.Drawing.Size(37, 25)
    Me.bt일정.TabIndex = 134
    Me.bt일정.Text = "일정"
    '
    'DeskTop
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(1114, 660)
    Me.Controls.Add(Me.cb단답형)
    Me.Controls.Add(Me.ck고속모드)
    Me.Controls.Add(Me.bt연수)
    Me.Controls.Add(Me.bt포인트)
    Me.Controls.Add(Me.bt교육)
    Me.Controls.Add(Me.btDCS)
    Me.Controls.Add(Me.tb거래처비고)
    Me.Controls.Add(Me.ck사업번호)
    Me.Controls.Add(Me.btSync)
    Me.Controls.Add(Me.Fp계산서)
    Me.Controls.Add(Me.bt입금확인)
    Me.Controls.Add(Me.bt영업부)
    Me.Controls.Add(Me.bt고객지원부)
    Me.Controls.Add(Me.bt주문)
    Me.Controls.Add(Me.bt팩스)
    Me.Controls.Add(Me.btMY전표)
    Me.Controls.Add(Me.bt메신저)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.bt맥추가)
    Me.Controls.Add(Me.bt공급받는자패스워드)
    Me.Controls.Add(Me.bt직원게시판)
    Me.Controls.Add(Me.btDB호스팅)
    Me.Controls.Add(Me.bt전표찾기)
    Me.Controls.Add(Me.bt임시승인)
    Me.Controls.Add(Me.btASP승인)
    Me.Controls.Add(Me.btLAN승인)
    Me.Controls.Add(Me.btVIP특수)
    Me.Controls.Add(Me.bt용지승인)
    Me.Controls.Add(Me.StatusBar1)
    Me.Controls.Add(Me.tb거래처다운)
    Me.Controls.Add(Me.tb거래처정보)
    Me.Controls.Add(Me.gb검색)
    Me.Controls.Add(Me.Fp품목)
    Me.Controls.Add(Me.Fp용지)
    Me.Controls.Add(Me.Fp메신저)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Menu = Me.MainMenu1
    Me.MinimumSize = New System.Drawing.Size(500, 500)
    Me.Name = "DeskTop"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "DeskTop"
    Me.gb검색.ResumeLayout(False)
    Me.gb검색.PerformLayout()
    CType(Me.Fp거래처, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp거래처S, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp품목, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp품목S, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp용지, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp용지S, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp메신저, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp메신저S, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    Me.SplitContainer1.ResumeLayout(False)
    CType(Me.Fp계산서, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fp계산서S, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
