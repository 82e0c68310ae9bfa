Partial Public Class PDA
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = _
        New System.ComponentModel.ComponentResourceManager(GetType(PDA))
        Me.bt업데이트 = New System.Windows.Forms.Button
        Me.bt연결 = New System.Windows.Forms.Button
        Me.bt기초자료다운로드 = New System.Windows.Forms.Button
        Me.btPDA전표작성 = New System.Windows.Forms.Button
        Me.bt셋업파일전송 = New System.Windows.Forms.Button
        Me.tb상태 = New System.Windows.Forms.Label
        Me.tbInfo = New System.Windows.Forms.TextBox
        Me.cb단가등급 = New System.Windows.Forms.ComboBox
        Me.tb최대읽기 = New System.Windows.Forms.TextBox
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.cb사원 = New System.Windows.Forms.ComboBox
        Me.ck지점고정 = New System.Windows.Forms.CheckBox
        Me.ck사원고정 = New System.Windows.Forms.CheckBox
        Me.ck거래내역송신 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.ckCE50 = New System.Windows.Forms.CheckBox
        Me.cb단가처리법 = New System.Windows.Forms.ComboBox
        Me.ck윈도우모바일 = New System.Windows.Forms.CheckBox
        Me.gb거래내역송신 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.rd최근입금일이후 = New System.Windows.Forms.RadioButton
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.rd기간지정 = New System.Windows.Forms.RadioButton
        Me.gb단가송신법 = New System.Windows.Forms.GroupBox
        Me.ck최종매출반품생략 = New System.Windows.Forms.CheckBox
        Me.bt최종매출특별단가변환 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck관리코드필요 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gb연결 = New System.Windows.Forms.GroupBox
        Me.btPDA정보 = New System.Windows.Forms.Button
        Me.gb송수신 = New System.Windows.Forms.GroupBox
        Me.ckF20 = New System.Windows.Forms.CheckBox
        Me.bt임시키전송 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lb진행안내 = New System.Windows.Forms.Label
        Me.btPDA프린팅서비스 = New System.Windows.Forms.Button
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb거래처전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.gb품목출력범위 = New System.Windows.Forms.GroupBox
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.lb품목전체출력 = New System.Windows.Forms.Label
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.bt복수공급자선택 = New System.Windows.Forms.Button
        Me.cbPDA설치폴더 = New System.Windows.Forms.ComboBox
        Me.ck입고가제외전송 = New System.Windows.Forms.CheckBox
        Me.gb거래내역송신.SuspendLayout()
        Me.gb단가송신법.SuspendLayout()
        Me.gb연결.SuspendLayout()
        Me.gb송수신.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.gb품목출력범위.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt업데이트
        '
        Me.bt업데이트.Location = New System.Drawing.Point(659, 206)
        Me.bt업데이트.Name = "bt업데이트"
        Me.bt업데이트.Size = New System.Drawing.Size(120, 32)
        Me.bt업데이트.TabIndex = 4
        Me.bt업데이트.Text = "셋업파일 업데이트"
        Me.ToolTip1.SetToolTip(Me.bt업데이트, "메인프로그램을 최신버전으로 다운로드 합니다. 사용자는 그대로 두시면 자동으로 최신버전으로 " & _
                "설치가 됩니다.")
        '
        'bt연결
        '
        Me.bt연결.Location = New System.Drawing.Point(9, 14)
        Me.bt연결.Name = "bt연결"
        Me.bt연결.Size = New System.Drawing.Size(128, 32)
        Me.bt연결.TabIndex = 0
        Me.bt연결.Text = "PDA와 연결"
        '
        'bt기초자료다운로드
        '
        Me.bt기초자료다운로드.Location = New System.Drawing.Point(6, 53)
        Me.bt기초자료다운로드.Name = "bt기초자료다운로드"
        Me.bt기초자료다운로드.Size = New System.Drawing.Size(120, 32)
        Me.bt기초자료다운로드.TabIndex = 2
        Me.bt기초자료다운로드.Text = "기초자료 다운로드"
        Me.ToolTip1.SetToolTip(Me.bt기초자료다운로드, "PC에서 PDA로 기초자료를 다운로드 합니다.")
        '
        'btPDA전표작성
        '
        Me.btPDA전표작성.Location = New System.Drawing.Point(6, 15)
        Me.btPDA전표작성.Name = "btPDA전표작성"
        Me.btPDA전표작성.Size = New System.Drawing.Size(120, 32)
        Me.btPDA전표작성.TabIndex = 1
        Me.btPDA전표작성.Text = "PDA전표작성"
        Me.ToolTip1.SetToolTip(Me.btPDA전표작성, "PDA에서 전표를 입력하여 저장한 후에 PC로 전송합니다.")
        '
        'bt셋업파일전송
        '
        Me.bt셋업파일전송.Location = New System.Drawing.Point(6, 170)
        Me.bt셋업파일전송.Name = "bt셋업파일전송"
        Me.bt셋업파일전송.Size = New System.Drawing.Size(120, 32)
        Me.bt셋업파일전송.TabIndex = 3
        Me.bt셋업파일전송.Text = "셋업파일 전송"
        Me.ToolTip1.SetToolTip(Me.bt셋업파일전송, "PC에서 PDA로 기본셋업을 클릭시 생성된 파일들을 전송합니다.")
        '
        'tb상태
        '
        Me.tb상태.Location = New System.Drawing.Point(17, 49)
        Me.tb상태.Name = "tb상태"
        Me.tb상태.Size = New System.Drawing.Size(240, 17)
        Me.tb상태.TabIndex = 6
        Me.tb상태.Text = "PDA 미접속"
        Me.tb상태.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbInfo
        '
        Me.tbInfo.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbInfo.Location = New System.Drawing.Point(9, 158)
        Me.tbInfo.Multiline = True
        Me.tbInfo.Name = "tbInfo"
        Me.tbInfo.ReadOnly = True
        Me.tbInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbInfo.Size = New System.Drawing.Size(240, 101)
        Me.tbInfo.TabIndex = 7
        Me.tbInfo.Text = "연결하면 기초자료를 다운로드할수 있습니다.  (필히 Windows 이전버전에 서후지 단말기를 2시 방" & _
            "향으로 부착해 주십시오.)"
        '
        'cb단가등급
        '
        Me.cb단가등급.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가등급.Location = New System.Drawing.Point(15, 44)
        Me.cb단가등급.Name = "cb단가등급"
        Me.cb단가등급.Size = New System.Drawing.Size(133, 20)
        Me.cb단가등급.TabIndex = 90
        '
        'tb최대읽기
        '
        Me.tb최대읽기.Location = New System.Drawing.Point(16, 113)
        Me.tb최대읽기.Name = "tb최대읽기"
        Me.tb최대읽기.Size = New System.Drawing.Size(40, 21)
        Me.tb최대읽기.TabIndex = 91
        Me.tb최대읽기.Text = "2000"
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(89, 106)
        Me.cb지점.MaxDropDownItems = 20
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(160, 20)
        Me.cb지점.TabIndex = 92
        '
        'cb사원
        '
        Me.cb사원.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원.Location = New System.Drawing.Point(89, 130)
        Me.cb사원.Name = "cb사원"
        Me.cb사원.Size = New System.Drawing.Size(160, 20)
        Me.cb사원.TabIndex = 96
        '
        'ck지점고정
        '
        Me.ck지점고정.Location = New System.Drawing.Point(9, 105)
        Me.ck지점고정.Name = "ck지점고정"
        Me.ck지점고정.Size = New System.Drawing.Size(76, 24)
        Me.ck지점고정.TabIndex = 99
        Me.ck지점고정.Text = "지점고정"
        '
        'ck사원고정
        '
        Me.ck사원고정.Location = New System.Drawing.Point(9, 129)
        Me.ck사원고정.Name = "ck사원고정"
        Me.ck사원고정.Size = New System.Drawing.Size(76, 24)
        Me.ck사원고정.TabIndex = 100
        Me.ck사원고정.Text = "사원고정"
        '
        'ck거래내역송신
        '
        Me.ck거래내역송신.Location = New System.Drawing.Point(6, 20)
        Me.ck거래내역송신.Name = "ck거래내역송신"
        Me.ck거래내역송신.Size = New System.Drawing.Size(97, 24)
        Me.ck거래내역송신.TabIndex = 101
        Me.ck거래내역송신.Text = "거래내역송신"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 12)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "항목"
        '
        'rd본사
        '
        Me.rd본사.Checked = True
        Me.rd본사.Location = New System.Drawing.Point(257, 106)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(56, 24)
        Me.rd본사.TabIndex = 105
        Me.rd본사.TabStop = True
        Me.rd본사.Text = "본사"
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(257, 128)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(56, 24)
        Me.rd지점.TabIndex = 106
        Me.rd지점.Text = "지점"
        '
        'ckCE50
        '
        Me.ckCE50.Checked = True
        Me.ckCE50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckCE50.Location = New System.Drawing.Point(25, 222)
        Me.ckCE50.Name = "ckCE50"
        Me.ckCE50.Size = New System.Drawing.Size(92, 20)
        Me.ckCE50.TabIndex = 107
        Me.ckCE50.Text = "CE 5.0이상"
        '
        'cb단가처리법
        '
        Me.cb단가처리법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가처리법.Location = New System.Drawing.Point(15, 18)
        Me.cb단가처리법.Name = "cb단가처리법"
        Me.cb단가처리법.Size = New System.Drawing.Size(133, 20)
        Me.cb단가처리법.TabIndex = 108
        '
        'ck윈도우모바일
        '
        Me.ck윈도우모바일.Location = New System.Drawing.Point(25, 203)
        Me.ck윈도우모바일.Name = "ck윈도우모바일"
        Me.ck윈도우모바일.Size = New System.Drawing.Size(101, 20)
        Me.ck윈도우모바일.TabIndex = 109
        Me.ck윈도우모바일.Text = "윈도우모바일"
        '
        'gb거래내역송신
        '
        Me.gb거래내역송신.Controls.Add(Me.dt2)
        Me.gb거래내역송신.Controls.Add(Me.Label3)
        Me.gb거래내역송신.Controls.Add(Me.rd최근입금일이후)
        Me.gb거래내역송신.Controls.Add(Me.dt1)
        Me.gb거래내역송신.Controls.Add(Me.rd기간지정)
        Me.gb거래내역송신.Controls.Add(Me.ck거래내역송신)
        Me.gb거래내역송신.Location = New System.Drawing.Point(337, 14)
        Me.gb거래내역송신.Name = "gb거래내역송신"
        Me.gb거래내역송신.Size = New System.Drawing.Size(166, 133)
        Me.gb거래내역송신.TabIndex = 110
        Me.gb거래내역송신.TabStop = False
        Me.gb거래내역송신.Text = "거래내역송신 설정"
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.dt2.Location = New System.Drawing.Point(36, 83)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(114, 21)
        Me.dt2.TabIndex = 112
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "부터"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rd최근입금일이후
        '
        Me.rd최근입금일이후.Location = New System.Drawing.Point(21, 106)
        Me.rd최근입금일이후.Name = "rd최근입금일이후"
        Me.rd최근입금일이후.Size = New System.Drawing.Size(125, 24)
        Me.rd최근입금일이후.TabIndex = 107
        Me.rd최근입금일이후.Text = "최근입금일 이후"
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 9.0!)
        Me.dt1.Location = New System.Drawing.Point(36, 60)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(114, 21)
        Me.dt1.TabIndex = 111
        '
        'rd기간지정
        '
        Me.rd기간지정.Checked = True
        Me.rd기간지정.Location = New System.Drawing.Point(21, 41)
        Me.rd기간지정.Name = "rd기간지정"
        Me.rd기간지정.Size = New System.Drawing.Size(97, 24)
        Me.rd기간지정.TabIndex = 106
        Me.rd기간지정.TabStop = True
        Me.rd기간지정.Text = "기간지정"
        '
        'gb단가송신법
        '
        Me.gb단가송신법.Controls.Add(Me.ck최종매출반품생략)
        Me.gb단가송신법.Controls.Add(Me.bt최종매출특별단가변환)
        Me.gb단가송신법.Controls.Add(Me.cb단가처리법)
        Me.gb단가송신법.Controls.Add(Me.cb단가등급)
        Me.gb단가송신법.Location = New System.Drawing.Point(337, 160)
        Me.gb단가송신법.Name = "gb단가송신법"
        Me.gb단가송신법.Size = New System.Drawing.Size(166, 126)
        Me.gb단가송신법.TabIndex = 111
        Me.gb단가송신법.TabStop = False
        Me.gb단가송신법.Text = "단가 송신법"
        '
        'ck최종매출반품생략
        '
        Me.ck최종매출반품생략.AutoSize = True
        Me.ck최종매출반품생략.Location = New System.Drawing.Point(15, 70)
        Me.ck최종매출반품생략.Name = "ck최종매출반품생략"
        Me.ck최종매출반품생략.Size = New System.Drawing.Size(128, 16)
        Me.ck최종매출반품생략.TabIndex = 110
        Me.ck최종매출반품생략.Text = "최종매출반품 송신생략"
        '
        'bt최종매출특별단가변환
        '
        Me.bt최종매출특별단가변환.Location = New System.Drawing.Point(15, 89)
        Me.bt최종매출특별단가변환.Name = "bt최종매출특별단가변환"
        Me.bt최종매출특별단가변환.Size = New System.Drawing.Size(133, 32)
        Me.bt최종매출특별단가변환.TabIndex = 109
        Me.bt최종매출특별단가변환.Text = "최종매출 특별단가변환"
        Me.ToolTip1.SetToolTip(Me.bt최종매출특별단가변환, "PC에서 PDA로 업데이트한 특별단가를 최종거래매출가로 변환하여 업데이트합니다.")
        Me.ToolTip1.IsBalloon = True
        '
        'ck관리코드필요
        '
        Me.ck관리코드필요.Location = New System.Drawing.Point(64, 52)
        Me.ck관리코드필요.Name = "ck관리코드필요"
        Me.ck관리코드필요.Size = New System.Drawing.Size(105, 18)
        Me.ck관리코드필요.TabIndex = 101
        Me.ck관리코드필요.Text = "관리코드 필요"
        Me.ToolTip1.SetToolTip(Me.ck관리코드필요, "체크을 해제하면 관리코드 없는 품목도 보입니다.")
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(720, 429)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 127
        Me.lbTIME.Text = "80:20:20"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(731, 411)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 126
        Me.lbPer.Text = "100%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 420)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(706, 23)
        Me.PBar1.TabIndex = 125
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'gb연결
        '
        Me.gb연결.Controls.Add(Me.btPDA정보)
        Me.gb연결.Controls.Add(Me.bt연결)
        Me.gb연결.Controls.Add(Me.tb상태)
        Me.gb연결.Controls.Add(Me.cb지점)
        Me.gb연결.Controls.Add(Me.cb사원)
        Me.gb연결.Controls.Add(Me.ck지점고정)
        Me.gb연결.Controls.Add(Me.ck사원고정)
        Me.gb연결.Controls.Add(Me.tbInfo)
        Me.gb연결.Controls.Add(Me.rd지점)
        Me.gb연결.Controls.Add(Me.rd본사)
        Me.gb연결.Location = New System.Drawing.Point(8, 13)
        Me.gb연결.Name = "gb연결"
        Me.gb연결.Size = New System.Drawing.Size(319, 273)
        Me.gb연결.TabIndex = 128
        Me.gb연결.TabStop = False
        Me.gb연결.Text = "연결 정보"
        '
        'btPDA정보
        '
        Me.btPDA정보.Location = New System.Drawing.Point(255, 227)
        Me.btPDA정보.Name = "btPDA정보"
        Me.btPDA정보.Size = New System.Drawing.Size(42, 32)
        Me.btPDA정보.TabIndex = 107
        Me.btPDA정보.Text = "정보"
        '
        'gb송수신
        '
        Me.gb송수신.Controls.Add(Me.ck입고가제외전송)
        Me.gb송수신.Controls.Add(Me.ckF20)
        Me.gb송수신.Controls.Add(Me.btPDA전표작성)
        Me.gb송수신.Controls.Add(Me.bt기초자료다운로드)
        Me.gb송수신.Controls.Add(Me.bt셋업파일전송)
        Me.gb송수신.Controls.Add(Me.tb최대읽기)
        Me.gb송수신.Controls.Add(Me.Label2)
        Me.gb송수신.Controls.Add(Me.ckCE50)
        Me.gb송수신.Controls.Add(Me.ck윈도우모바일)
        Me.gb송수신.Location = New System.Drawing.Point(513, 14)
        Me.gb송수신.Name = "gb송수신"
        Me.gb송수신.Size = New System.Drawing.Size(135, 271)
        Me.gb송수신.TabIndex = 129
        Me.gb송수신.TabStop = False
        Me.gb송수신.Text = "송수신"
        '
        'ckF20
        '
        Me.ckF20.Location = New System.Drawing.Point(25, 241)
        Me.ckF20.Name = "ckF20"
        Me.ckF20.Size = New System.Drawing.Size(101, 20)
        Me.ckF20.TabIndex = 110
        Me.ckF20.Text = "펜탁스 F20"
        '
        'bt임시키전송
        '
        Me.bt임시키전송.Location = New System.Drawing.Point(659, 172)
        Me.bt임시키전송.Name = "bt임시키전송"
        Me.bt임시키전송.Size = New System.Drawing.Size(120, 32)
        Me.bt임시키전송.TabIndex = 110
        Me.bt임시키전송.Text = "첫실행 초기화"
        Me.bt임시키전송.Visible = False
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(659, 29)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 32)
        Me.bt종료.TabIndex = 130
        Me.bt종료.Text = "저장 및 종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'lb진행안내
        '
        Me.lb진행안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb진행안내.BackColor = System.Drawing.Color.Transparent
        Me.lb진행안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb진행안내.Location = New System.Drawing.Point(11, 404)
        Me.lb진행안내.Name = "lb진행안내"
        Me.lb진행안내.Size = New System.Drawing.Size(576, 16)
        Me.lb진행안내.TabIndex = 131
        Me.lb진행안내.Text = "진행사항"
        Me.lb진행안내.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btPDA프린팅서비스
        '
        Me.btPDA프린팅서비스.BackColor = System.Drawing.Color.Transparent
        Me.btPDA프린팅서비스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPDA프린팅서비스.Location = New System.Drawing.Point(659, 240)
        Me.btPDA프린팅서비스.Name = "btPDA프린팅서비스"
        Me.btPDA프린팅서비스.Size = New System.Drawing.Size(120, 32)
        Me.btPDA프린팅서비스.TabIndex = 132
        Me.btPDA프린팅서비스.Text = "PDA 프린터서비스"
        Me.btPDA프린팅서비스.UseVisualStyleBackColor = False
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.Label7)
        Me.gb출력범위.Controls.Add(Me.Label8)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Location = New System.Drawing.Point(7, 292)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(232, 107)
        Me.gb출력범위.TabIndex = 135
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "PDA로 거래처 기초정보 일괄 전송"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "정렬순서:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(106, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "~"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(122, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(95, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(95, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(75, 61)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = "(시작범위가 공란이면 전체)"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(10, 77)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(207, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb사원출력범위.Controls.Add(Me.Label5)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Location = New System.Drawing.Point(255, 292)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 107)
        Me.gb사원출력범위.TabIndex = 134
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "PDA로 거래처 사원정보 일괄 전송"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(109, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "~"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(85, 61)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = "(시작범위가 공란이면 전체)"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "정렬순서:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(95, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(95, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 77)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(215, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'gb품목출력범위
        '
        Me.gb품목출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb품목출력범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목출력범위.Controls.Add(Me.ck관리코드필요)
        Me.gb품목출력범위.Controls.Add(Me.Label6)
        Me.gb품목출력범위.Controls.Add(Me.lb품목전체출력)
        Me.gb품목출력범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목출력범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목출력범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목출력범위.Location = New System.Drawing.Point(513, 292)
        Me.gb품목출력범위.Name = "gb품목출력범위"
        Me.gb품목출력범위.Size = New System.Drawing.Size(266, 107)
        Me.gb품목출력범위.TabIndex = 133
        Me.gb품목출력범위.TabStop = False
        Me.gb품목출력범위.Text = "PDA로 품목 기초정보 일괄전송"
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Image = CType(resources.GetObject("bt출력대분류.Image"), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(162, 49)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(95, 23)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "대분류설정"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(106, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "~"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb품목전체출력
        '
        Me.lb품목전체출력.AutoSize = True
        Me.lb품목전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb품목전체출력.Location = New System.Drawing.Point(6, 54)
        Me.lb품목전체출력.Name = "lb품목전체출력"
        Me.lb품목전체출력.Size = New System.Drawing.Size(53, 12)
        Me.lb품목전체출력.TabIndex = 80
        Me.lb품목전체출력.Text = "전부 찍기"
        Me.lb품목전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(6, 24)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(95, 21)
        Me.tb품목시작범위.TabIndex = 76
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(123, 24)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(95, 21)
        Me.tb품목끝범위.TabIndex = 77
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(6, 77)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(251, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'bt복수공급자선택
        '
        Me.bt복수공급자선택.Location = New System.Drawing.Point(659, 67)
        Me.bt복수공급자선택.Name = "bt복수공급자선택"
        Me.bt복수공급자선택.Size = New System.Drawing.Size(120, 32)
        Me.bt복수공급자선택.TabIndex = 136
        Me.bt복수공급자선택.Text = "복수공급자 선택"
        Me.bt복수공급자선택.Visible = False
        '
        'cbPDA설치폴더
        '
        Me.cbPDA설치폴더.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPDA설치폴더.Location = New System.Drawing.Point(659, 146)
        Me.cbPDA설치폴더.Name = "cbPDA설치폴더"
        Me.cbPDA설치폴더.Size = New System.Drawing.Size(120, 20)
        Me.cbPDA설치폴더.TabIndex = 110
        Me.cbPDA설치폴더.Visible = False
        '
        'ck입고가제외전송
        '
        Me.ck입고가제외전송.AutoSize = True
        Me.ck입고가제외전송.Location = New System.Drawing.Point(16, 91)
        Me.ck입고가제외전송.Name = "ck입고가제외전송"
        Me.ck입고가제외전송.Size = New System.Drawing.Size(108, 16)
        Me.ck입고가제외전송.TabIndex = 111
        Me.ck입고가제외전송.Text = "입고가 제외전송"
        '
        'PDA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(791, 450)
        Me.Controls.Add(Me.cbPDA설치폴더)
        Me.Controls.Add(Me.bt복수공급자선택)
        Me.Controls.Add(Me.bt업데이트)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.gb품목출력범위)
        Me.Controls.Add(Me.bt임시키전송)
        Me.Controls.Add(Me.btPDA프린팅서비스)
        Me.Controls.Add(Me.lb진행안내)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb송수신)
        Me.Controls.Add(Me.gb연결)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb단가송신법)
        Me.Controls.Add(Me.gb거래내역송신)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PDA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDA조작"
        Me.gb거래내역송신.ResumeLayout(False)
        Me.gb거래내역송신.PerformLayout()
        Me.gb단가송신법.ResumeLayout(False)
        Me.gb단가송신법.PerformLayout()
        Me.gb연결.ResumeLayout(False)
        Me.gb연결.PerformLayout()
        Me.gb송수신.ResumeLayout(False)
        Me.gb송수신.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.gb품목출력범위.ResumeLayout(False)
        Me.gb품목출력범위.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
