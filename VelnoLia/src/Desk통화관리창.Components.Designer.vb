Partial Class Desk통화관리창
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk통화관리창))
        Me.tb로그박스 = New System.Windows.Forms.TextBox()
        Me.tb전화번호 = New System.Windows.Forms.TextBox()
        Me.bt전화걸기 = New System.Windows.Forms.Button()
        Me.bt전화받기 = New System.Windows.Forms.Button()
        Me.bt전화끊기Hangup = New System.Windows.Forms.Button()
        Me.Hold = New System.Windows.Forms.Button()
        Me.Unhold = New System.Windows.Forms.Button()
        Me.bt당겨받기Pickup = New System.Windows.Forms.Button()
        Me.StartRecord = New System.Windows.Forms.Button()
        Me.StopRecord = New System.Windows.Forms.Button()
        Me.AxLGUBaseOpenApi1 = New AxLGUBASEOPENAPILib.AxLGUBaseOpenApi()
        Me.tb수신전화번호 = New System.Windows.Forms.TextBox()
        Me.bt거래처검색 = New System.Windows.Forms.Button()
        Me.lb수신시각 = New System.Windows.Forms.Label()
        Me.ck자동 = New System.Windows.Forms.CheckBox()
        Me.bt상태 = New System.Windows.Forms.Button()
        Me.bt200 = New System.Windows.Forms.Button()
        Me.bt209 = New System.Windows.Forms.Button()
        Me.bt208 = New System.Windows.Forms.Button()
        Me.bt207 = New System.Windows.Forms.Button()
        Me.bt206 = New System.Windows.Forms.Button()
        Me.bt205 = New System.Windows.Forms.Button()
        Me.bt204 = New System.Windows.Forms.Button()
        Me.bt203 = New System.Windows.Forms.Button()
        Me.bt202 = New System.Windows.Forms.Button()
        Me.bt201 = New System.Windows.Forms.Button()
        Me.bt230 = New System.Windows.Forms.Button()
        Me.bt231 = New System.Windows.Forms.Button()
        Me.bt232 = New System.Windows.Forms.Button()
        Me.bt211 = New System.Windows.Forms.Button()
        Me.bt233 = New System.Windows.Forms.Button()
        Me.bt210 = New System.Windows.Forms.Button()
        Me.tm2sec상태읽기 = New System.Windows.Forms.Timer(Me.components)
        Me.bt영업부 = New System.Windows.Forms.Button()
        Me.bt고객지원부 = New System.Windows.Forms.Button()
        Me.tmBlink고객 = New System.Windows.Forms.Timer(Me.components)
        Me.tmBlink영업 = New System.Windows.Forms.Timer(Me.components)
        Me.bt과거검색이력 = New System.Windows.Forms.Button()
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu()
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem()
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem()
        Me.tm1sec통화시간표시 = New System.Windows.Forms.Timer(Me.components)
        Me.ct버튼부메뉴 = New System.Windows.Forms.ContextMenu()
        Me.ctm전화걸기 = New System.Windows.Forms.MenuItem()
        Me.tb문자보내기 = New System.Windows.Forms.TextBox()
        Me.bt문자보내기 = New System.Windows.Forms.Button()
        Me.bt즉시이관 = New System.Windows.Forms.Button()
        Me.bt통화후이관 = New System.Windows.Forms.Button()
        Me.ctm메뉴 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.ctm로그인접속 = New System.Windows.Forms.MenuItem()
        Me.ctm로그아웃끊기 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회도메인수신 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회도메인발신 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회도메인건수 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회개인수신 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회개인발신 = New System.Windows.Forms.MenuItem()
        Me.ctm통화이력조회개인건수 = New System.Windows.Forms.MenuItem()
        Me.ctm녹취리스트 = New System.Windows.Forms.MenuItem()
        Me.ctm통화시간시분만표시 = New System.Windows.Forms.MenuItem()
        Me.ctm전화받을때검색 = New System.Windows.Forms.MenuItem()
        Me.ctm메신저전담직원지정 = New System.Windows.Forms.MenuItem()
        Me.ctm동작환경 = New System.Windows.Forms.MenuItem()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.bt회의실연결 = New System.Windows.Forms.Button()
        Me.tm통화제한시간Start = New System.Windows.Forms.Timer(Me.components)
        Me.tm통화제한시간int = New System.Windows.Forms.Timer(Me.components)
        Me.bt213 = New System.Windows.Forms.Button()
        Me.bt212 = New System.Windows.Forms.Button()
        Me.lb통화중 = New System.Windows.Forms.Label()
        Me.bt기타메뉴 = New System.Windows.Forms.Button()
        Me.ct기타메뉴 = New System.Windows.Forms.ContextMenu()
        Me.ctm통화이력조회 = New System.Windows.Forms.MenuItem()
        Me.ctm창고정 = New System.Windows.Forms.MenuItem()
        Me.ctm프로그램실행시자동실행 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.ctm서비스메인 = New System.Windows.Forms.MenuItem()
        Me.ctm일정관리 = New System.Windows.Forms.MenuItem()
        Me.ctm직원게시판 = New System.Windows.Forms.MenuItem()
        Me.ctm직원QnA = New System.Windows.Forms.MenuItem()
        Me.ctm서비스현황 = New System.Windows.Forms.MenuItem()
        Me.ctm통화량분포 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.ctm회계테스트 = New System.Windows.Forms.MenuItem()
        Me.ctm스크래핑테스트 = New System.Windows.Forms.MenuItem()
        Me.ctm계좌조회ALDIS = New System.Windows.Forms.MenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.sbp직게공지 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp통계 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp고객공개버전 = New System.Windows.Forms.StatusBarPanel()
        Me.sbp시계 = New System.Windows.Forms.StatusBarPanel()
        Me.bt238 = New System.Windows.Forms.Button()
        Me.bt237 = New System.Windows.Forms.Button()
        Me.bt236 = New System.Windows.Forms.Button()
        Me.tm통화상태제공 = New System.Windows.Forms.Timer(Me.components)
        Me.bt242 = New System.Windows.Forms.Button()
        Me.bt234 = New System.Windows.Forms.Button()
        Me.bt240 = New System.Windows.Forms.Button()
        Me.bt241 = New System.Windows.Forms.Button()
        Me.bt239 = New System.Windows.Forms.Button()
        Me.bt235 = New System.Windows.Forms.Button()
        Me.lb총콜수 = New System.Windows.Forms.Label()
        Me.bt직게 = New System.Windows.Forms.Button()
        Me.tm직게체크30sec = New System.Windows.Forms.Timer(Me.components)
        Me.bt총통화합계 = New System.Windows.Forms.Button()
        Me.bt교육잔여 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Noti고객 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Noti영업 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.bt연수전환 = New System.Windows.Forms.Button()
        Me.ck상태 = New System.Windows.Forms.CheckBox()
        Me.bt244 = New System.Windows.Forms.Button()
        Me.bt243 = New System.Windows.Forms.Button()
        Me.bt245 = New System.Windows.Forms.Button()
        Me.lb통화대기 = New System.Windows.Forms.Label()
        Me.lb통화가능전체 = New System.Windows.Forms.Label()
        Me.lb통화가능영업 = New System.Windows.Forms.Label()
        Me.lb통화가능고객 = New System.Windows.Forms.Label()
        Me.Noti원피스 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmBlink원피스 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.AxLGUBaseOpenApi1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp직게공지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp통계, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp고객공개버전, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbp시계, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb로그박스
        '
        Me.tb로그박스.Location = New System.Drawing.Point(4, 96)
        Me.tb로그박스.Multiline = True
        Me.tb로그박스.Name = "tb로그박스"
        Me.tb로그박스.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb로그박스.Size = New System.Drawing.Size(366, 136)
        Me.tb로그박스.TabIndex = 0
        Me.tb로그박스.TabStop = False
        '
        'tb전화번호
        '
        Me.tb전화번호.Location = New System.Drawing.Point(4, 27)
        Me.tb전화번호.Name = "tb전화번호"
        Me.tb전화번호.Size = New System.Drawing.Size(116, 21)
        Me.tb전화번호.TabIndex = 0
        Me.tb전화번호.TabStop = False
        '
        'bt전화걸기
        '
        Me.bt전화걸기.Location = New System.Drawing.Point(122, 26)
        Me.bt전화걸기.Name = "bt전화걸기"
        Me.bt전화걸기.Size = New System.Drawing.Size(65, 23)
        Me.bt전화걸기.TabIndex = 0
        Me.bt전화걸기.TabStop = False
        Me.bt전화걸기.Text = "전화걸기"
        Me.bt전화걸기.UseVisualStyleBackColor = True
        '
        'bt전화받기
        '
        Me.bt전화받기.Location = New System.Drawing.Point(412, 0)
        Me.bt전화받기.Name = "bt전화받기"
        Me.bt전화받기.Size = New System.Drawing.Size(62, 23)
        Me.bt전화받기.TabIndex = 0
        Me.bt전화받기.TabStop = False
        Me.bt전화받기.Text = "전화받기"
        Me.bt전화받기.UseVisualStyleBackColor = True
        '
        'bt전화끊기Hangup
        '
        Me.bt전화끊기Hangup.Location = New System.Drawing.Point(412, 23)
        Me.bt전화끊기Hangup.Name = "bt전화끊기Hangup"
        Me.bt전화끊기Hangup.Size = New System.Drawing.Size(62, 23)
        Me.bt전화끊기Hangup.TabIndex = 0
        Me.bt전화끊기Hangup.TabStop = False
        Me.bt전화끊기Hangup.Text = "끊기"
        Me.bt전화끊기Hangup.UseVisualStyleBackColor = True
        '
        'Hold
        '
        Me.Hold.Location = New System.Drawing.Point(350, 0)
        Me.Hold.Name = "Hold"
        Me.Hold.Size = New System.Drawing.Size(62, 23)
        Me.Hold.TabIndex = 0
        Me.Hold.TabStop = False
        Me.Hold.Text = "홀드"
        Me.Hold.UseVisualStyleBackColor = True
        '
        'Unhold
        '
        Me.Unhold.Location = New System.Drawing.Point(350, 23)
        Me.Unhold.Name = "Unhold"
        Me.Unhold.Size = New System.Drawing.Size(62, 23)
        Me.Unhold.TabIndex = 0
        Me.Unhold.TabStop = False
        Me.Unhold.Text = "언홀드"
        Me.Unhold.UseVisualStyleBackColor = True
        '
        'bt당겨받기Pickup
        '
        Me.bt당겨받기Pickup.BackColor = System.Drawing.SystemColors.Control
        Me.bt당겨받기Pickup.ForeColor = System.Drawing.Color.IndianRed
        Me.bt당겨받기Pickup.Location = New System.Drawing.Point(536, 46)
        Me.bt당겨받기Pickup.Name = "bt당겨받기Pickup"
        Me.bt당겨받기Pickup.Size = New System.Drawing.Size(78, 46)
        Me.bt당겨받기Pickup.TabIndex = 0
        Me.bt당겨받기Pickup.TabStop = False
        Me.bt당겨받기Pickup.Text = "가로채기"
        Me.bt당겨받기Pickup.UseVisualStyleBackColor = False
        '
        'StartRecord
        '
        Me.StartRecord.Location = New System.Drawing.Point(474, 23)
        Me.StartRecord.Name = "StartRecord"
        Me.StartRecord.Size = New System.Drawing.Size(62, 23)
        Me.StartRecord.TabIndex = 0
        Me.StartRecord.TabStop = False
        Me.StartRecord.Text = "녹음시작"
        Me.StartRecord.UseVisualStyleBackColor = True
        '
        'StopRecord
        '
        Me.StopRecord.Location = New System.Drawing.Point(474, 46)
        Me.StopRecord.Name = "StopRecord"
        Me.StopRecord.Size = New System.Drawing.Size(62, 23)
        Me.StopRecord.TabIndex = 0
        Me.StopRecord.TabStop = False
        Me.StopRecord.Text = "녹음종료"
        Me.StopRecord.UseVisualStyleBackColor = True
        '
        'AxLGUBaseOpenApi1
        '
        Me.AxLGUBaseOpenApi1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxLGUBaseOpenApi1.Enabled = True
        Me.AxLGUBaseOpenApi1.Location = New System.Drawing.Point(682, 1)
        Me.AxLGUBaseOpenApi1.Name = "AxLGUBaseOpenApi1"
        Me.AxLGUBaseOpenApi1.OcxState = CType(resources.GetObject("AxLGUBaseOpenApi1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxLGUBaseOpenApi1.Size = New System.Drawing.Size(62, 54)
        Me.AxLGUBaseOpenApi1.TabIndex = 0
        '
        'tb수신전화번호
        '
        Me.tb수신전화번호.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb수신전화번호.ForeColor = System.Drawing.Color.Blue
        Me.tb수신전화번호.Location = New System.Drawing.Point(25, 1)
        Me.tb수신전화번호.Name = "tb수신전화번호"
        Me.tb수신전화번호.Size = New System.Drawing.Size(95, 22)
        Me.tb수신전화번호.TabIndex = 5
        Me.tb수신전화번호.TabStop = False
        '
        'bt거래처검색
        '
        Me.bt거래처검색.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt거래처검색.Location = New System.Drawing.Point(122, 1)
        Me.bt거래처검색.Name = "bt거래처검색"
        Me.bt거래처검색.Size = New System.Drawing.Size(76, 23)
        Me.bt거래처검색.TabIndex = 7
        Me.bt거래처검색.TabStop = False
        Me.bt거래처검색.Text = "거래처검색"
        Me.bt거래처검색.UseVisualStyleBackColor = True
        '
        'lb수신시각
        '
        Me.lb수신시각.AutoSize = True
        Me.lb수신시각.Location = New System.Drawing.Point(189, 32)
        Me.lb수신시각.Name = "lb수신시각"
        Me.lb수신시각.Size = New System.Drawing.Size(109, 12)
        Me.lb수신시각.TabIndex = 9
        Me.lb수신시각.Text = "2000년 13월 32일 "
        '
        'ck자동
        '
        Me.ck자동.AutoSize = True
        Me.ck자동.Location = New System.Drawing.Point(300, 30)
        Me.ck자동.Name = "ck자동"
        Me.ck자동.Size = New System.Drawing.Size(48, 16)
        Me.ck자동.TabIndex = 10
        Me.ck자동.Text = "자동"
        Me.ck자동.UseVisualStyleBackColor = True
        '
        'bt상태
        '
        Me.bt상태.Location = New System.Drawing.Point(303, 2)
        Me.bt상태.Name = "bt상태"
        Me.bt상태.Size = New System.Drawing.Size(38, 23)
        Me.bt상태.TabIndex = 11
        Me.bt상태.TabStop = False
        Me.bt상태.Text = "전송"
        Me.bt상태.UseVisualStyleBackColor = True
        '
        'bt200
        '
        Me.bt200.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt200.Location = New System.Drawing.Point(126, 129)
        Me.bt200.Name = "bt200"
        Me.bt200.Size = New System.Drawing.Size(61, 35)
        Me.bt200.TabIndex = 12
        Me.bt200.TabStop = False
        Me.bt200.Text = "지식검색"
        Me.bt200.UseVisualStyleBackColor = True
        '
        'bt209
        '
        Me.bt209.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt209.Location = New System.Drawing.Point(431, 165)
        Me.bt209.Name = "bt209"
        Me.bt209.Size = New System.Drawing.Size(61, 35)
        Me.bt209.TabIndex = 17
        Me.bt209.TabStop = False
        Me.bt209.Text = "홈콜"
        Me.bt209.UseVisualStyleBackColor = True
        '
        'bt208
        '
        Me.bt208.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt208.Location = New System.Drawing.Point(431, 129)
        Me.bt208.Name = "bt208"
        Me.bt208.Size = New System.Drawing.Size(61, 35)
        Me.bt208.TabIndex = 18
        Me.bt208.TabStop = False
        Me.bt208.Text = "전화변환"
        Me.bt208.UseVisualStyleBackColor = True
        '
        'bt207
        '
        Me.bt207.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt207.Location = New System.Drawing.Point(187, 93)
        Me.bt207.Name = "bt207"
        Me.bt207.Size = New System.Drawing.Size(61, 35)
        Me.bt207.TabIndex = 19
        Me.bt207.TabStop = False
        Me.bt207.Text = "내선이동"
        Me.bt207.UseVisualStyleBackColor = True
        '
        'bt206
        '
        Me.bt206.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt206.Location = New System.Drawing.Point(126, 93)
        Me.bt206.Name = "bt206"
        Me.bt206.Size = New System.Drawing.Size(61, 35)
        Me.bt206.TabIndex = 20
        Me.bt206.TabStop = False
        Me.bt206.Text = "원피스"
        Me.bt206.UseVisualStyleBackColor = True
        '
        'bt205
        '
        Me.bt205.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt205.Location = New System.Drawing.Point(4, 93)
        Me.bt205.Name = "bt205"
        Me.bt205.Size = New System.Drawing.Size(61, 35)
        Me.bt205.TabIndex = 21
        Me.bt205.TabStop = False
        Me.bt205.Text = "상품안내"
        Me.bt205.UseVisualStyleBackColor = True
        '
        'bt204
        '
        Me.bt204.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt204.Location = New System.Drawing.Point(65, 93)
        Me.bt204.Name = "bt204"
        Me.bt204.Size = New System.Drawing.Size(61, 35)
        Me.bt204.TabIndex = 22
        Me.bt204.TabStop = False
        Me.bt204.Text = "서비스"
        Me.bt204.UseVisualStyleBackColor = True
        '
        'bt203
        '
        Me.bt203.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt203.Location = New System.Drawing.Point(370, 93)
        Me.bt203.Name = "bt203"
        Me.bt203.Size = New System.Drawing.Size(61, 35)
        Me.bt203.TabIndex = 23
        Me.bt203.TabStop = False
        Me.bt203.Text = "전산오류"
        Me.bt203.UseVisualStyleBackColor = True
        '
        'bt202
        '
        Me.bt202.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt202.Location = New System.Drawing.Point(187, 129)
        Me.bt202.Name = "bt202"
        Me.bt202.Size = New System.Drawing.Size(61, 35)
        Me.bt202.TabIndex = 24
        Me.bt202.TabStop = False
        Me.bt202.Text = "개발이력"
        Me.bt202.UseVisualStyleBackColor = True
        '
        'bt201
        '
        Me.bt201.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt201.Location = New System.Drawing.Point(309, 93)
        Me.bt201.Name = "bt201"
        Me.bt201.Size = New System.Drawing.Size(61, 35)
        Me.bt201.TabIndex = 25
        Me.bt201.TabStop = False
        Me.bt201.Text = "오류교환"
        Me.bt201.UseVisualStyleBackColor = True
        '
        'bt230
        '
        Me.bt230.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt230.Location = New System.Drawing.Point(4, 129)
        Me.bt230.Name = "bt230"
        Me.bt230.Size = New System.Drawing.Size(61, 35)
        Me.bt230.TabIndex = 31
        Me.bt230.TabStop = False
        Me.bt230.Text = "자료수정"
        Me.bt230.UseVisualStyleBackColor = True
        '
        'bt231
        '
        Me.bt231.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt231.Location = New System.Drawing.Point(65, 129)
        Me.bt231.Name = "bt231"
        Me.bt231.Size = New System.Drawing.Size(61, 35)
        Me.bt231.TabIndex = 30
        Me.bt231.TabStop = False
        Me.bt231.Text = "불만족"
        Me.bt231.UseVisualStyleBackColor = True
        '
        'bt232
        '
        Me.bt232.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt232.Location = New System.Drawing.Point(492, 165)
        Me.bt232.Name = "bt232"
        Me.bt232.Size = New System.Drawing.Size(61, 35)
        Me.bt232.TabIndex = 29
        Me.bt232.TabStop = False
        Me.bt232.Text = "지사연결"
        Me.bt232.UseVisualStyleBackColor = True
        '
        'bt211
        '
        Me.bt211.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt211.Location = New System.Drawing.Point(309, 129)
        Me.bt211.Name = "bt211"
        Me.bt211.Size = New System.Drawing.Size(61, 35)
        Me.bt211.TabIndex = 28
        Me.bt211.TabStop = False
        Me.bt211.Text = "그룹끊기"
        Me.bt211.UseVisualStyleBackColor = True
        '
        'bt233
        '
        Me.bt233.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt233.Location = New System.Drawing.Point(248, 93)
        Me.bt233.Name = "bt233"
        Me.bt233.Size = New System.Drawing.Size(61, 35)
        Me.bt233.TabIndex = 27
        Me.bt233.TabStop = False
        Me.bt233.Text = "증설문의"
        Me.bt233.UseVisualStyleBackColor = True
        '
        'bt210
        '
        Me.bt210.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt210.Location = New System.Drawing.Point(370, 129)
        Me.bt210.Name = "bt210"
        Me.bt210.Size = New System.Drawing.Size(61, 35)
        Me.bt210.TabIndex = 26
        Me.bt210.TabStop = False
        Me.bt210.Text = "총무급여"
        Me.bt210.UseVisualStyleBackColor = True
        '
        'tm2sec상태읽기
        '
        Me.tm2sec상태읽기.Enabled = True
        Me.tm2sec상태읽기.Interval = 2000
        '
        'bt영업부
        '
        Me.bt영업부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt영업부.FlatAppearance.BorderSize = 0
        Me.bt영업부.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt영업부.Location = New System.Drawing.Point(616, 130)
        Me.bt영업부.Name = "bt영업부"
        Me.bt영업부.Size = New System.Drawing.Size(51, 33)
        Me.bt영업부.TabIndex = 33
        Me.bt영업부.TabStop = False
        Me.bt영업부.Text = "영업부"
        Me.bt영업부.UseVisualStyleBackColor = False
        '
        'bt고객지원부
        '
        Me.bt고객지원부.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt고객지원부.FlatAppearance.BorderSize = 0
        Me.bt고객지원부.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt고객지원부.Location = New System.Drawing.Point(616, 95)
        Me.bt고객지원부.Name = "bt고객지원부"
        Me.bt고객지원부.Size = New System.Drawing.Size(51, 33)
        Me.bt고객지원부.TabIndex = 32
        Me.bt고객지원부.TabStop = False
        Me.bt고객지원부.Text = "기술부"
        Me.bt고객지원부.UseVisualStyleBackColor = False
        '
        'tmBlink고객
        '
        Me.tmBlink고객.Interval = 1000
        '
        'tmBlink영업
        '
        Me.tmBlink영업.Interval = 1000
        '
        'bt과거검색이력
        '
        Me.bt과거검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt과거검색이력.Location = New System.Drawing.Point(4, 0)
        Me.bt과거검색이력.Name = "bt과거검색이력"
        Me.bt과거검색이력.Size = New System.Drawing.Size(20, 23)
        Me.bt과거검색이력.TabIndex = 132
        Me.bt과거검색이력.Text = "▷"
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = "To Main"
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = "최근검색1"
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = "최근검색2"
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = "최근검색3"
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = "최근검색4"
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = "최근검색5"
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = "최근검색6"
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = "최근검색7"
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = "최근검색8"
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = "최근검색9"
        '
        'tm1sec통화시간표시
        '
        Me.tm1sec통화시간표시.Interval = 1000
        '
        'ct버튼부메뉴
        '
        Me.ct버튼부메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm전화걸기})
        '
        'ctm전화걸기
        '
        Me.ctm전화걸기.Checked = True
        Me.ctm전화걸기.Index = 0
        Me.ctm전화걸기.Text = "Dial"
        '
        'tb문자보내기
        '
        Me.tb문자보내기.Location = New System.Drawing.Point(4, 52)
        Me.tb문자보내기.Multiline = True
        Me.tb문자보내기.Name = "tb문자보내기"
        Me.tb문자보내기.Size = New System.Drawing.Size(337, 40)
        Me.tb문자보내기.TabIndex = 133
        Me.tb문자보내기.TabStop = False
        '
        'bt문자보내기
        '
        Me.bt문자보내기.Location = New System.Drawing.Point(350, 46)
        Me.bt문자보내기.Name = "bt문자보내기"
        Me.bt문자보내기.Size = New System.Drawing.Size(62, 46)
        Me.bt문자보내기.TabIndex = 134
        Me.bt문자보내기.TabStop = False
        Me.bt문자보내기.Text = "문자보내기"
        Me.bt문자보내기.UseVisualStyleBackColor = True
        '
        'bt즉시이관
        '
        Me.bt즉시이관.Location = New System.Drawing.Point(536, 0)
        Me.bt즉시이관.Name = "bt즉시이관"
        Me.bt즉시이관.Size = New System.Drawing.Size(78, 23)
        Me.bt즉시이관.TabIndex = 135
        Me.bt즉시이관.TabStop = False
        Me.bt즉시이관.Text = "즉시이관"
        Me.bt즉시이관.UseVisualStyleBackColor = True
        '
        'bt통화후이관
        '
        Me.bt통화후이관.Location = New System.Drawing.Point(536, 23)
        Me.bt통화후이관.Name = "bt통화후이관"
        Me.bt통화후이관.Size = New System.Drawing.Size(78, 23)
        Me.bt통화후이관.TabIndex = 136
        Me.bt통화후이관.TabStop = False
        Me.bt통화후이관.Text = "통화후이관"
        Me.bt통화후이관.UseVisualStyleBackColor = True
        '
        'ctm메뉴
        '
        Me.ctm메뉴.Index = -1
        Me.ctm메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem2, Me.MenuItem1, Me.MenuItem4})
        Me.ctm메뉴.Text = "ctm메뉴"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "로그인"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "로그아웃"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "통화이력조회"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "화면고정"
        '
        'ctm로그인접속
        '
        Me.ctm로그인접속.Index = 0
        Me.ctm로그인접속.Text = "로그인"
        '
        'ctm로그아웃끊기
        '
        Me.ctm로그아웃끊기.Index = 1
        Me.ctm로그아웃끊기.Text = "로그아웃"
        '
        'ctm통화이력조회도메인수신
        '
        Me.ctm통화이력조회도메인수신.Index = 0
        Me.ctm통화이력조회도메인수신.Text = "도메인수신"
        '
        'ctm통화이력조회도메인발신
        '
        Me.ctm통화이력조회도메인발신.Index = 1
        Me.ctm통화이력조회도메인발신.Text = "도메인발신"
        '
        'ctm통화이력조회도메인건수
        '
        Me.ctm통화이력조회도메인건수.Index = 2
        Me.ctm통화이력조회도메인건수.Text = "도메인건수"
        '
        'ctm통화이력조회개인수신
        '
        Me.ctm통화이력조회개인수신.Index = 3
        Me.ctm통화이력조회개인수신.Text = "개인수신"
        '
        'ctm통화이력조회개인발신
        '
        Me.ctm통화이력조회개인발신.Index = 4
        Me.ctm통화이력조회개인발신.Text = "개인발신"
        '
        'ctm통화이력조회개인건수
        '
        Me.ctm통화이력조회개인건수.Index = 5
        Me.ctm통화이력조회개인건수.Text = "개인건수"
        '
        'ctm녹취리스트
        '
        Me.ctm녹취리스트.Index = 3
        Me.ctm녹취리스트.Text = "녹취리스트"
        '
        'ctm통화시간시분만표시
        '
        Me.ctm통화시간시분만표시.Index = 4
        Me.ctm통화시간시분만표시.Text = "통화시간시분만표시"
        '
        'ctm전화받을때검색
        '
        Me.ctm전화받을때검색.Index = 5
        Me.ctm전화받을때검색.Text = "전화받을때 검색"
        '
        'ctm메신저전담직원지정
        '
        Me.ctm메신저전담직원지정.Index = 6
        Me.ctm메신저전담직원지정.Text = "메신저전담직원지정"
        '
        'ctm동작환경
        '
        Me.ctm동작환경.Index = 7
        Me.ctm동작환경.Text = "환경설정"
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy/MM/dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(204, 2)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(93, 21)
        Me.dt1.TabIndex = 137
        '
        'bt회의실연결
        '
        Me.bt회의실연결.ForeColor = System.Drawing.Color.Blue
        Me.bt회의실연결.Location = New System.Drawing.Point(474, 0)
        Me.bt회의실연결.Name = "bt회의실연결"
        Me.bt회의실연결.Size = New System.Drawing.Size(62, 23)
        Me.bt회의실연결.TabIndex = 139
        Me.bt회의실연결.TabStop = False
        Me.bt회의실연결.Text = "회의실연결"
        Me.bt회의실연결.UseVisualStyleBackColor = True
        '
        'tm통화제한시간Start
        '
        Me.tm통화제한시간Start.Interval = 1000
        '
        'tm통화제한시간int
        '
        Me.tm통화제한시간int.Interval = 1000
        '
        'bt213
        '
        Me.bt213.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt213.Location = New System.Drawing.Point(431, 93)
        Me.bt213.Name = "bt213"
        Me.bt213.Size = New System.Drawing.Size(61, 35)
        Me.bt213.TabIndex = 141
        Me.bt213.TabStop = False
        Me.bt213.Text = "일정잡기"
        Me.bt213.UseVisualStyleBackColor = True
        '
        'bt212
        '
        Me.bt212.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt212.Location = New System.Drawing.Point(248, 129)
        Me.bt212.Name = "bt212"
        Me.bt212.Size = New System.Drawing.Size(61, 35)
        Me.bt212.TabIndex = 140
        Me.bt212.TabStop = False
        Me.bt212.Text = "다이얼로그상세"
        Me.bt212.UseVisualStyleBackColor = True
        '
        'lb통화중
        '
        Me.lb통화중.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb통화중.Font = New System.Drawing.Font("새굴림", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lb통화중.Location = New System.Drawing.Point(623, 167)
        Me.lb통화중.Name = "lb통화중"
        Me.lb통화중.Size = New System.Drawing.Size(36, 32)
        Me.lb통화중.TabIndex = 142
        Me.lb통화중.Text = "3"
        Me.lb통화중.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt기타메뉴
        '
        Me.bt기타메뉴.Location = New System.Drawing.Point(412, 46)
        Me.bt기타메뉴.Name = "bt기타메뉴"
        Me.bt기타메뉴.Size = New System.Drawing.Size(62, 23)
        Me.bt기타메뉴.TabIndex = 143
        Me.bt기타메뉴.TabStop = False
        Me.bt기타메뉴.Text = "작은메뉴"
        Me.bt기타메뉴.UseVisualStyleBackColor = True
        '
        'ct기타메뉴
        '
        Me.ct기타메뉴.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm로그인접속, Me.ctm로그아웃끊기, Me.ctm통화이력조회, Me.ctm녹취리스트, Me.ctm통화시간시분만표시, Me.ctm전화받을때검색, Me.ctm메신저전담직원지정, Me.ctm동작환경, Me.ctm창고정, Me.ctm프로그램실행시자동실행, Me.MenuItem5, Me.ctm서비스메인, Me.ctm일정관리, Me.ctm직원게시판, Me.ctm직원QnA, Me.ctm서비스현황, Me.ctm통화량분포, Me.MenuItem7, Me.ctm회계테스트, Me.ctm스크래핑테스트, Me.ctm계좌조회ALDIS})
        '
        'ctm통화이력조회
        '
        Me.ctm통화이력조회.Index = 2
        Me.ctm통화이력조회.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm통화이력조회도메인수신, Me.ctm통화이력조회도메인발신, Me.ctm통화이력조회도메인건수, Me.ctm통화이력조회개인수신, Me.ctm통화이력조회개인발신, Me.ctm통화이력조회개인건수})
        Me.ctm통화이력조회.Text = "통화이력조회"
        '
        'ctm창고정
        '
        Me.ctm창고정.Index = 8
        Me.ctm창고정.Text = "창고정"
        '
        'ctm프로그램실행시자동실행
        '
        Me.ctm프로그램실행시자동실행.Index = 9
        Me.ctm프로그램실행시자동실행.Text = "프로그램실행시 자동실행"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 10
        Me.MenuItem5.Text = "-"
        '
        'ctm서비스메인
        '
        Me.ctm서비스메인.Index = 11
        Me.ctm서비스메인.Text = "서비스메인"
        '
        'ctm일정관리
        '
        Me.ctm일정관리.Index = 12
        Me.ctm일정관리.Text = "일정관리"
        '
        'ctm직원게시판
        '
        Me.ctm직원게시판.Index = 13
        Me.ctm직원게시판.Text = "직원게시판"
        '
        'ctm직원QnA
        '
        Me.ctm직원QnA.Index = 14
        Me.ctm직원QnA.Text = "직원Q&A"
        '
        'ctm서비스현황
        '
        Me.ctm서비스현황.Index = 15
        Me.ctm서비스현황.Text = "서비스현황"
        '
        'ctm통화량분포
        '
        Me.ctm통화량분포.Index = 16
        Me.ctm통화량분포.Text = "통화량분포"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 17
        Me.MenuItem7.Text = "-"
        Me.MenuItem7.Visible = False
        '
        'ctm회계테스트
        '
        Me.ctm회계테스트.Index = 18
        Me.ctm회계테스트.Text = "회계 Test"
        Me.ctm회계테스트.Visible = False
        '
        'ctm스크래핑테스트
        '
        Me.ctm스크래핑테스트.Index = 19
        Me.ctm스크래핑테스트.Text = "스크래핑Test"
        Me.ctm스크래핑테스트.Visible = False
        '
        'ctm계좌조회ALDIS
        '
        Me.ctm계좌조회ALDIS.Index = 20
        Me.ctm계좌조회ALDIS.Text = "계좌조회ALDIS"
        Me.ctm계좌조회ALDIS.Visible = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StatusBar1.Location = New System.Drawing.Point(0, 202)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbp직게공지, Me.sbp통계, Me.sbp고객공개버전, Me.sbp시계})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(678, 22)
        Me.StatusBar1.TabIndex = 144
        '
        'sbp직게공지
        '
        Me.sbp직게공지.Name = "sbp직게공지"
        Me.sbp직게공지.Width = 330
        '
        'sbp통계
        '
        Me.sbp통계.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp통계.Name = "sbp통계"
        Me.sbp통계.Text = "[3]11.12(66)"
        Me.sbp통계.Width = 110
        '
        'sbp고객공개버전
        '
        Me.sbp고객공개버전.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp고객공개버전.Name = "sbp고객공개버전"
        Me.sbp고객공개버전.Text = "Version No:1.261.2(3)"
        Me.sbp고객공개버전.Width = 110
        '
        'sbp시계
        '
        Me.sbp시계.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.sbp시계.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sbp시계.MinWidth = 100
        Me.sbp시계.Name = "sbp시계"
        Me.sbp시계.Text = "11월26일(금)[12월08일(월)]13시14분23초 전화중"
        Me.sbp시계.Width = 111
        '
        'bt238
        '
        Me.bt238.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt238.Location = New System.Drawing.Point(126, 165)
        Me.bt238.Name = "bt238"
        Me.bt238.Size = New System.Drawing.Size(61, 35)
        Me.bt238.TabIndex = 147
        Me.bt238.TabStop = False
        Me.bt238.Text = "통화량"
        Me.bt238.UseVisualStyleBackColor = True
        '
        'bt237
        '
        Me.bt237.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt237.Location = New System.Drawing.Point(65, 165)
        Me.bt237.Name = "bt237"
        Me.bt237.Size = New System.Drawing.Size(61, 35)
        Me.bt237.TabIndex = 148
        Me.bt237.TabStop = False
        Me.bt237.Text = "해외DC"
        Me.bt237.UseVisualStyleBackColor = True
        '
        'bt236
        '
        Me.bt236.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt236.Location = New System.Drawing.Point(4, 165)
        Me.bt236.Name = "bt236"
        Me.bt236.Size = New System.Drawing.Size(61, 35)
        Me.bt236.TabIndex = 149
        Me.bt236.TabStop = False
        Me.bt236.Text = "정보이용"
        Me.bt236.UseVisualStyleBackColor = True
        '
        'tm통화상태제공
        '
        Me.tm통화상태제공.Interval = 60000
        '
        'bt242
        '
        Me.bt242.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt242.Location = New System.Drawing.Point(553, 165)
        Me.bt242.Name = "bt242"
        Me.bt242.Size = New System.Drawing.Size(61, 35)
        Me.bt242.TabIndex = 151
        Me.bt242.TabStop = False
        Me.bt242.Text = "인터넷"
        Me.bt242.UseVisualStyleBackColor = True
        '
        'bt234
        '
        Me.bt234.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt234.Location = New System.Drawing.Point(553, 129)
        Me.bt234.Name = "bt234"
        Me.bt234.Size = New System.Drawing.Size(61, 35)
        Me.bt234.TabIndex = 152
        Me.bt234.TabStop = False
        Me.bt234.Text = "사업자문의"
        Me.bt234.UseVisualStyleBackColor = True
        '
        'bt240
        '
        Me.bt240.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt240.Location = New System.Drawing.Point(248, 165)
        Me.bt240.Name = "bt240"
        Me.bt240.Size = New System.Drawing.Size(61, 35)
        Me.bt240.TabIndex = 153
        Me.bt240.TabStop = False
        Me.bt240.Text = "라이브바"
        Me.bt240.UseVisualStyleBackColor = True
        '
        'bt241
        '
        Me.bt241.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt241.Location = New System.Drawing.Point(309, 165)
        Me.bt241.Name = "bt241"
        Me.bt241.Size = New System.Drawing.Size(61, 35)
        Me.bt241.TabIndex = 154
        Me.bt241.TabStop = False
        Me.bt241.Text = "LSP비교"
        Me.bt241.UseVisualStyleBackColor = True
        '
        'bt239
        '
        Me.bt239.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt239.Location = New System.Drawing.Point(187, 165)
        Me.bt239.Name = "bt239"
        Me.bt239.Size = New System.Drawing.Size(61, 35)
        Me.bt239.TabIndex = 155
        Me.bt239.TabStop = False
        Me.bt239.Text = "MAC콜"
        Me.bt239.UseVisualStyleBackColor = True
        '
        'bt235
        '
        Me.bt235.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt235.Location = New System.Drawing.Point(553, 93)
        Me.bt235.Name = "bt235"
        Me.bt235.Size = New System.Drawing.Size(61, 35)
        Me.bt235.TabIndex = 156
        Me.bt235.TabStop = False
        Me.bt235.Text = "교육최소"
        Me.bt235.UseVisualStyleBackColor = True
        '
        'lb총콜수
        '
        Me.lb총콜수.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총콜수.Location = New System.Drawing.Point(616, 23)
        Me.lb총콜수.Name = "lb총콜수"
        Me.lb총콜수.Size = New System.Drawing.Size(61, 23)
        Me.lb총콜수.TabIndex = 157
        Me.lb총콜수.Text = "333"
        Me.lb총콜수.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt직게
        '
        Me.bt직게.Location = New System.Drawing.Point(474, 69)
        Me.bt직게.Name = "bt직게"
        Me.bt직게.Size = New System.Drawing.Size(62, 23)
        Me.bt직게.TabIndex = 158
        Me.bt직게.TabStop = False
        Me.bt직게.Text = "직게"
        Me.bt직게.UseVisualStyleBackColor = True
        '
        'tm직게체크30sec
        '
        Me.tm직게체크30sec.Enabled = True
        Me.tm직게체크30sec.Interval = 30000
        '
        'bt총통화합계
        '
        Me.bt총통화합계.FlatAppearance.BorderSize = 0
        Me.bt총통화합계.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt총통화합계.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt총통화합계.Location = New System.Drawing.Point(616, 3)
        Me.bt총통화합계.Name = "bt총통화합계"
        Me.bt총통화합계.Size = New System.Drawing.Size(59, 20)
        Me.bt총통화합계.TabIndex = 159
        Me.bt총통화합계.TabStop = False
        Me.bt총통화합계.Text = "콜:통화"
        Me.bt총통화합계.UseVisualStyleBackColor = False
        '
        'bt교육잔여
        '
        Me.bt교육잔여.Location = New System.Drawing.Point(614, 46)
        Me.bt교육잔여.Name = "bt교육잔여"
        Me.bt교육잔여.Size = New System.Drawing.Size(62, 46)
        Me.bt교육잔여.TabIndex = 161
        Me.bt교육잔여.TabStop = False
        Me.bt교육잔여.Text = "콜현황"
        Me.bt교육잔여.UseVisualStyleBackColor = True
        '
        'Noti고객
        '
        Me.Noti고객.Icon = CType(resources.GetObject("Noti고객.Icon"), System.Drawing.Icon)
        Me.Noti고객.Text = "교육실"
        '
        'Noti영업
        '
        Me.Noti영업.Icon = CType(resources.GetObject("Noti영업.Icon"), System.Drawing.Icon)
        Me.Noti영업.Text = "총무부"
        '
        'bt연수전환
        '
        Me.bt연수전환.Location = New System.Drawing.Point(412, 69)
        Me.bt연수전환.Name = "bt연수전환"
        Me.bt연수전환.Size = New System.Drawing.Size(62, 23)
        Me.bt연수전환.TabIndex = 162
        Me.bt연수전환.TabStop = False
        Me.bt연수전환.Text = "연수전환"
        Me.bt연수전환.UseVisualStyleBackColor = True
        '
        'ck상태
        '
        Me.ck상태.AutoSize = True
        Me.ck상태.Location = New System.Drawing.Point(431, 98)
        Me.ck상태.Name = "ck상태"
        Me.ck상태.Size = New System.Drawing.Size(48, 16)
        Me.ck상태.TabIndex = 164
        Me.ck상태.Text = "상태"
        Me.ck상태.UseVisualStyleBackColor = True
        '
        'bt244
        '
        Me.bt244.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt244.Location = New System.Drawing.Point(492, 129)
        Me.bt244.Name = "bt244"
        Me.bt244.Size = New System.Drawing.Size(61, 35)
        Me.bt244.TabIndex = 165
        Me.bt244.TabStop = False
        Me.bt244.Text = "융모조직"
        Me.bt244.UseVisualStyleBackColor = True
        '
        'bt243
        '
        Me.bt243.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt243.Location = New System.Drawing.Point(370, 165)
        Me.bt243.Name = "bt243"
        Me.bt243.Size = New System.Drawing.Size(61, 35)
        Me.bt243.TabIndex = 166
        Me.bt243.TabStop = False
        Me.bt243.Text = "채널업"
        Me.bt243.UseVisualStyleBackColor = True
        '
        'bt245
        '
        Me.bt245.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt245.Location = New System.Drawing.Point(492, 93)
        Me.bt245.Name = "bt245"
        Me.bt245.Size = New System.Drawing.Size(61, 35)
        Me.bt245.TabIndex = 167
        Me.bt245.TabStop = False
        Me.bt245.Text = "리프렉션"
        Me.bt245.UseVisualStyleBackColor = True
        '
        'lb통화대기
        '
        Me.lb통화대기.Location = New System.Drawing.Point(659, 170)
        Me.lb통화대기.Name = "lb통화대기"
        Me.lb통화대기.Size = New System.Drawing.Size(17, 12)
        Me.lb통화대기.TabIndex = 168
        Me.lb통화대기.Text = "12"
        Me.lb통화대기.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb통화가능전체
        '
        Me.lb통화가능전체.BackColor = System.Drawing.Color.Transparent
        Me.lb통화가능전체.ForeColor = System.Drawing.Color.Blue
        Me.lb통화가능전체.Location = New System.Drawing.Point(659, 184)
        Me.lb통화가능전체.Name = "lb통화가능전체"
        Me.lb통화가능전체.Size = New System.Drawing.Size(17, 12)
        Me.lb통화가능전체.TabIndex = 169
        Me.lb통화가능전체.Text = "99"
        Me.lb통화가능전체.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb통화가능영업
        '
        Me.lb통화가능영업.BackColor = System.Drawing.Color.Transparent
        Me.lb통화가능영업.ForeColor = System.Drawing.Color.Blue
        Me.lb통화가능영업.Location = New System.Drawing.Point(659, 152)
        Me.lb통화가능영업.Name = "lb통화가능영업"
        Me.lb통화가능영업.Size = New System.Drawing.Size(17, 12)
        Me.lb통화가능영업.TabIndex = 170
        Me.lb통화가능영업.Text = "88"
        Me.lb통화가능영업.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb통화가능고객
        '
        Me.lb통화가능고객.BackColor = System.Drawing.Color.Transparent
        Me.lb통화가능고객.ForeColor = System.Drawing.Color.Blue
        Me.lb통화가능고객.Location = New System.Drawing.Point(659, 117)
        Me.lb통화가능고객.Name = "lb통화가능고객"
        Me.lb통화가능고객.Size = New System.Drawing.Size(17, 12)
        Me.lb통화가능고객.TabIndex = 171
        Me.lb통화가능고객.Text = "99"
        Me.lb통화가능고객.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Noti원피스
        '
        Me.Noti원피스.Icon = CType(resources.GetObject("Noti원피스.Icon"), System.Drawing.Icon)
        Me.Noti원피스.Text = "원피스"
        '
        'tmBlink원피스
        '
        Me.tmBlink원피스.Interval = 1000
        '
        'Desk통화관리창
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 224)
        Me.Controls.Add(Me.ck자동)
        Me.Controls.Add(Me.lb통화가능전체)
        Me.Controls.Add(Me.lb통화대기)
        Me.Controls.Add(Me.bt232)
        Me.Controls.Add(Me.bt245)
        Me.Controls.Add(Me.bt243)
        Me.Controls.Add(Me.bt244)
        Me.Controls.Add(Me.bt연수전환)
        Me.Controls.Add(Me.bt교육잔여)
        Me.Controls.Add(Me.bt총통화합계)
        Me.Controls.Add(Me.bt직게)
        Me.Controls.Add(Me.bt235)
        Me.Controls.Add(Me.bt239)
        Me.Controls.Add(Me.bt241)
        Me.Controls.Add(Me.bt240)
        Me.Controls.Add(Me.bt234)
        Me.Controls.Add(Me.bt242)
        Me.Controls.Add(Me.bt236)
        Me.Controls.Add(Me.bt237)
        Me.Controls.Add(Me.bt238)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.bt기타메뉴)
        Me.Controls.Add(Me.lb통화중)
        Me.Controls.Add(Me.bt213)
        Me.Controls.Add(Me.bt212)
        Me.Controls.Add(Me.bt회의실연결)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt통화후이관)
        Me.Controls.Add(Me.bt즉시이관)
        Me.Controls.Add(Me.bt과거검색이력)
        Me.Controls.Add(Me.bt영업부)
        Me.Controls.Add(Me.bt고객지원부)
        Me.Controls.Add(Me.bt230)
        Me.Controls.Add(Me.bt231)
        Me.Controls.Add(Me.bt211)
        Me.Controls.Add(Me.bt233)
        Me.Controls.Add(Me.bt201)
        Me.Controls.Add(Me.bt202)
        Me.Controls.Add(Me.bt204)
        Me.Controls.Add(Me.bt205)
        Me.Controls.Add(Me.bt206)
        Me.Controls.Add(Me.bt207)
        Me.Controls.Add(Me.bt208)
        Me.Controls.Add(Me.bt209)
        Me.Controls.Add(Me.bt200)
        Me.Controls.Add(Me.bt상태)
        Me.Controls.Add(Me.lb수신시각)
        Me.Controls.Add(Me.bt거래처검색)
        Me.Controls.Add(Me.tb수신전화번호)
        Me.Controls.Add(Me.AxLGUBaseOpenApi1)
        Me.Controls.Add(Me.StopRecord)
        Me.Controls.Add(Me.StartRecord)
        Me.Controls.Add(Me.bt당겨받기Pickup)
        Me.Controls.Add(Me.Unhold)
        Me.Controls.Add(Me.Hold)
        Me.Controls.Add(Me.bt전화끊기Hangup)
        Me.Controls.Add(Me.bt전화받기)
        Me.Controls.Add(Me.bt전화걸기)
        Me.Controls.Add(Me.tb전화번호)
        Me.Controls.Add(Me.tb문자보내기)
        Me.Controls.Add(Me.bt문자보내기)
        Me.Controls.Add(Me.tb로그박스)
        Me.Controls.Add(Me.lb총콜수)
        Me.Controls.Add(Me.ck상태)
        Me.Controls.Add(Me.lb통화가능고객)
        Me.Controls.Add(Me.lb통화가능영업)
        Me.Controls.Add(Me.bt210)
        Me.Controls.Add(Me.bt203)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(694, 263)
        Me.Name = "Desk통화관리창"
        Me.Text = "신콜 V0.210(통화관리창)                    [알림] 창고정기능 넣음"
        CType(Me.AxLGUBaseOpenApi1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp직게공지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp통계, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp고객공개버전, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sbp시계, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
