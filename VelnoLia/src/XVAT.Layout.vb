Partial Public Class XVAT
    Inherits System.Windows.Forms.Form

#Region " Windows 폼 디자이너에서 생성한 코드 "

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너에서 수정하십시오.  코드 편집기에서는 수정하지 마십시오.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XVAT))
        Dim ToolTipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ToolTipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ck오늘까지 = New System.Windows.Forms.CheckBox
        Me.bt인증서상태 = New System.Windows.Forms.Button
        Me.bt수정계산서 = New System.Windows.Forms.Button
        Me.bt메일재전송공급자인쇄 = New System.Windows.Forms.Button
        Me.lb잔여건수 = New System.Windows.Forms.Label
        Me.lb국세청전송방법 = New System.Windows.Forms.Label
        Me.bt신고마감 = New System.Windows.Forms.Button
        Me.bt기타 = New System.Windows.Forms.Button
        Me.bt승인취소 = New System.Windows.Forms.Button
        Me.ck전자신고예정포함 = New System.Windows.Forms.CheckBox
        Me.bt국세청전송 = New System.Windows.Forms.Button
        Me.bt전자계산서 = New System.Windows.Forms.Button
        Me.ck유효건 = New System.Windows.Forms.CheckBox
        Me.lb안내 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lb세액 = New System.Windows.Forms.Label
        Me.lb합계금액 = New System.Windows.Forms.Label
        Me.lb공급가액 = New System.Windows.Forms.Label
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.gb정렬검색 = New System.Windows.Forms.GroupBox
        Me.tb검색2 = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt추가 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm공급자전자계산서 = New System.Windows.Forms.MenuItem
        Me.ctm1건1장 = New System.Windows.Forms.MenuItem
        Me.ctm2건1장 = New System.Windows.Forms.MenuItem
        Me.ctm공급받는자전자계산서 = New System.Windows.Forms.MenuItem
        Me.ctm전자계산서상세내역 = New System.Windows.Forms.MenuItem
        Me.ctm공급받는자용전자인쇄조회 = New System.Windows.Forms.MenuItem
        Me.ctm복수공급자선택 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm외부계산서지정 = New System.Windows.Forms.MenuItem
        Me.ctm외부계산서취소 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm홈텍스업로드용엑셀저장 = New System.Windows.Forms.MenuItem
        Me.ctm홈텍스저장된엑셀을불러오기 = New System.Windows.Forms.MenuItem
        Me.ctm구분선 = New System.Windows.Forms.MenuItem
        Me.ctm목록인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm조회선택계산서 = New System.Windows.Forms.MenuItem
        Me.ctm추가선택계산서복사 = New System.Windows.Forms.MenuItem
        Me.ctm복사쓰기 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기 = New System.Windows.Forms.MenuItem
        Me.ctm거래처정보수정 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm인증서업로드 = New System.Windows.Forms.MenuItem
        Me.ctm국세청전송방법설정 = New System.Windows.Forms.MenuItem
        Me.ctm폭양식디폴트 = New System.Windows.Forms.MenuItem
        Me.ctm송신요금확인 = New System.Windows.Forms.MenuItem
        Me.ctm휴폐업사업자번호조회 = New System.Windows.Forms.MenuItem
        Me.ctm전자계산서자료복원 = New System.Windows.Forms.MenuItem
        Me.ctm전자계산서수신인쇄 = New System.Windows.Forms.MenuItem
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt전자세금dummy = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cb과세면세영세 = New System.Windows.Forms.ComboBox
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt휴폐업사업자번호조회 = New System.Windows.Forms.Button
        Me.tb당초승인번호 = New System.Windows.Forms.TextBox
        Me.bt당초승인번호 = New System.Windows.Forms.Button
        Me.bt저장후전자발행 = New System.Windows.Forms.Button
        Me.bt저장후종이인쇄 = New System.Windows.Forms.Button
        Me.ck최근설정기억 = New System.Windows.Forms.CheckBox
        Me.bt수정사유등록 = New System.Windows.Forms.Button
        Me.bt수정사유일 = New System.Windows.Forms.Button
        Me.dt수정사유 = New System.Windows.Forms.DateTimePicker
        Me.bt공급자등록 = New System.Windows.Forms.Button
        Me.ck비과세나누기 = New System.Windows.Forms.CheckBox
        Me.ck작성일자인쇄생략 = New System.Windows.Forms.CheckBox
        Me.gb거래처 = New System.Windows.Forms.GroupBox
        Me.cb부서담당호출 = New System.Windows.Forms.ComboBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.bt입력취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd공란 = New System.Windows.Forms.RadioButton
        Me.rd영수 = New System.Windows.Forms.RadioButton
        Me.rd청구 = New System.Windows.Forms.RadioButton
        Me.Button4 = New System.Windows.Forms.Button
        Me.dt거래4 = New System.Windows.Forms.DateTimePicker
        Me.Button3 = New System.Windows.Forms.Button
        Me.dt거래3 = New System.Windows.Forms.DateTimePicker
        Me.Button2 = New System.Windows.Forms.Button
        Me.dt거래2 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.dt거래1 = New System.Windows.Forms.DateTimePicker
        Me.bt발주일자 = New System.Windows.Forms.Button
        Me.dt작성 = New System.Windows.Forms.DateTimePicker
        Me.gb실거래내역검색 = New System.Windows.Forms.GroupBox
        Me.ck미발행분 = New System.Windows.Forms.CheckBox
        Me.ck수금액기준 = New System.Windows.Forms.CheckBox
        Me.dt거래검색2 = New System.Windows.Forms.DateTimePicker
        Me.dt거래검색1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt거래검색 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rd비과세 = New System.Windows.Forms.RadioButton
        Me.rd과세 = New System.Windows.Forms.RadioButton
        Me.rd면세 = New System.Windows.Forms.RadioButton
        Me.rd영세 = New System.Windows.Forms.RadioButton
        Me.Fp매출 = New FarPoint.Win.Spread.FpSpread
        Me.FpS매출 = New FarPoint.Win.Spread.SheetView
        Me.rdtab종이계산서 = New System.Windows.Forms.RadioButton
        Me.rdtab전자계산서 = New System.Windows.Forms.RadioButton
        Me.rdtab전체 = New System.Windows.Forms.RadioButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt사업자조회 = New System.Windows.Forms.Button
        Me.rdtab외부전자계산서 = New System.Windows.Forms.RadioButton
        Me.rdtab무효계산서 = New System.Windows.Forms.RadioButton
        Me.rdtab전자미전송 = New System.Windows.Forms.RadioButton
        Me.rdtab국세청제출 = New System.Windows.Forms.RadioButton
        Me.rdtab수정계산서 = New System.Windows.Forms.RadioButton
        Me.tm외부호출검색 = New System.Windows.Forms.Timer(Me.components)
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.gb정렬검색.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb거래처.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb실거래내역검색.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Fp매출, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS매출, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(972, 515)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.ck오늘까지)
        Me.TabPage1.Controls.Add(Me.bt인증서상태)
        Me.TabPage1.Controls.Add(Me.bt수정계산서)
        Me.TabPage1.Controls.Add(Me.bt메일재전송공급자인쇄)
        Me.TabPage1.Controls.Add(Me.lb잔여건수)
        Me.TabPage1.Controls.Add(Me.lb국세청전송방법)
        Me.TabPage1.Controls.Add(Me.bt신고마감)
        Me.TabPage1.Controls.Add(Me.bt기타)
        Me.TabPage1.Controls.Add(Me.bt승인취소)
        Me.TabPage1.Controls.Add(Me.ck전자신고예정포함)
        Me.TabPage1.Controls.Add(Me.bt국세청전송)
        Me.TabPage1.Controls.Add(Me.bt전자계산서)
        Me.TabPage1.Controls.Add(Me.ck유효건)
        Me.TabPage1.Controls.Add(Me.lb안내)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.lb세액)
        Me.TabPage1.Controls.Add(Me.lb합계금액)
        Me.TabPage1.Controls.Add(Me.lb공급가액)
        Me.TabPage1.Controls.Add(Me.bt인쇄)
        Me.TabPage1.Controls.Add(Me.bt불러오기)
        Me.TabPage1.Controls.Add(Me.bt삭제)
        Me.TabPage1.Controls.Add(Me.gb정렬검색)
        Me.TabPage1.Controls.Add(Me.bt수정)
        Me.TabPage1.Controls.Add(Me.bt추가)
        Me.TabPage1.Controls.Add(Me.dt2)
        Me.TabPage1.Controls.Add(Me.dt1)
        Me.TabPage1.Controls.Add(Me.fp)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.bt종료)
        Me.TabPage1.Controls.Add(Me.bt전자세금dummy)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(964, 489)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "전자세금계산서"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ck오늘까지
        '
        Me.ck오늘까지.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck오늘까지.AutoSize = True
        Me.ck오늘까지.Location = New System.Drawing.Point(296, 370)
        Me.ck오늘까지.Name = "ck오늘까지"
        Me.ck오늘까지.Size = New System.Drawing.Size(72, 16)
        Me.ck오늘까지.TabIndex = 220
        Me.ck오늘까지.Text = "오늘까지"
        '
        'bt인증서상태
        '
        Me.bt인증서상태.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인증서상태.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인증서상태.ForeColor = System.Drawing.Color.Blue
        Me.bt인증서상태.Location = New System.Drawing.Point(684, 464)
        Me.bt인증서상태.Name = "bt인증서상태"
        Me.bt인증서상태.Size = New System.Drawing.Size(270, 23)
        Me.bt인증서상태.TabIndex = 219
        Me.bt인증서상태.Text = "인증서상태 : 정상(유효기간 : 2008년 12월 18일)"
        Me.bt인증서상태.UseVisualStyleBackColor = True
        '
        'bt수정계산서
        '
        Me.bt수정계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt수정계산서.BackColor = System.Drawing.Color.Green
        Me.bt수정계산서.ForeColor = System.Drawing.Color.White
        Me.bt수정계산서.Location = New System.Drawing.Point(366, 390)
        Me.bt수정계산서.Name = "bt수정계산서"
        Me.bt수정계산서.Size = New System.Drawing.Size(64, 36)
        Me.bt수정계산서.TabIndex = 217
        Me.bt수정계산서.Text = "수정작성"
        Me.bt수정계산서.UseVisualStyleBackColor = False
        '
        'bt메일재전송공급자인쇄
        '
        Me.bt메일재전송공급자인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt메일재전송공급자인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt메일재전송공급자인쇄.Font = New System.Drawing.Font("굴림", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메일재전송공급자인쇄.Image = CType(resources.GetObject("bt메일재전송공급자인쇄.Image"), System.Drawing.Image)
        Me.bt메일재전송공급자인쇄.Location = New System.Drawing.Point(436, 390)
        Me.bt메일재전송공급자인쇄.Name = "bt메일재전송공급자인쇄"
        Me.bt메일재전송공급자인쇄.Size = New System.Drawing.Size(64, 36)
        Me.bt메일재전송공급자인쇄.TabIndex = 216
        Me.bt메일재전송공급자인쇄.UseVisualStyleBackColor = False
        '
        'lb잔여건수
        '
        Me.lb잔여건수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb잔여건수.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb잔여건수.ForeColor = System.Drawing.Color.Blue
        Me.lb잔여건수.Location = New System.Drawing.Point(794, 364)
        Me.lb잔여건수.Name = "lb잔여건수"
        Me.lb잔여건수.Size = New System.Drawing.Size(168, 25)
        Me.lb잔여건수.TabIndex = 215
        Me.lb잔여건수.Text = "319 건"
        '
        'lb국세청전송방법
        '
        Me.lb국세청전송방법.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb국세청전송방법.AutoSize = True
        Me.lb국세청전송방법.ForeColor = System.Drawing.Color.Blue
        Me.lb국세청전송방법.Location = New System.Drawing.Point(629, 370)
        Me.lb국세청전송방법.Name = "lb국세청전송방법"
        Me.lb국세청전송방법.Size = New System.Drawing.Size(93, 12)
        Me.lb국세청전송방법.TabIndex = 214
        Me.lb국세청전송방법.Text = "전자세금 즉시전송"
        '
        'bt신고마감
        '
        Me.bt신고마감.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt신고마감.Location = New System.Drawing.Point(8, 464)
        Me.bt신고마감.Name = "bt신고마감"
        Me.bt신고마감.Size = New System.Drawing.Size(673, 23)
        Me.bt신고마감.TabIndex = 213
        Me.bt신고마감.Text = "트래픽으로 인해 서버가 멈추어 있습니다. 생각외로 시간이 많이 소요되면 아래 전화번호로 연락주세요"
        Me.bt신고마감.UseVisualStyleBackColor = True
        '
        'bt기타
        '
        Me.bt기타.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt기타.BackColor = System.Drawing.Color.Transparent
        Me.bt기타.Image = CType(resources.GetObject("bt기타.Image"), System.Drawing.Image)
        Me.bt기타.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기타.Location = New System.Drawing.Point(436, 426)
        Me.bt기타.Name = "bt기타"
        Me.bt기타.Size = New System.Drawing.Size(64, 36)
        Me.bt기타.TabIndex = 212
        Me.bt기타.Text = "작성전"
        Me.bt기타.UseVisualStyleBackColor = False
        '
        'bt승인취소
        '
        Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt승인취소.BackColor = System.Drawing.Color.Black
        Me.bt승인취소.ForeColor = System.Drawing.Color.White
        Me.bt승인취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt승인취소.Location = New System.Drawing.Point(226, 426)
        Me.bt승인취소.Name = "bt승인취소"
        Me.bt승인취소.Size = New System.Drawing.Size(64, 36)
        Me.bt승인취소.TabIndex = 211
        Me.bt승인취소.Text = "세금>>폐기"
        Me.bt승인취소.UseVisualStyleBackColor = False
        '
        'ck전자신고예정포함
        '
        Me.ck전자신고예정포함.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck전자신고예정포함.AutoSize = True
        Me.ck전자신고예정포함.ForeColor = System.Drawing.Color.Red
        Me.ck전자신고예정포함.Location = New System.Drawing.Point(296, 407)
        Me.ck전자신고예정포함.Name = "ck전자신고예정포함"
        Me.ck전자신고예정포함.Size = New System.Drawing.Size(72, 16)
        Me.ck전자신고예정포함.TabIndex = 210
        Me.ck전자신고예정포함.Text = "신고제외"
        Me.ToolTip1.SetToolTip(Me.ck전자신고예정포함, "신고시 제외할 건이 있으면 선택")
        '
        'bt국세청전송
        '
        Me.bt국세청전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt국세청전송.BackColor = System.Drawing.Color.Red
        Me.bt국세청전송.ForeColor = System.Drawing.Color.White
        Me.bt국세청전송.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt국세청전송.Location = New System.Drawing.Point(366, 426)
        Me.bt국세청전송.Name = "bt국세청전송"
        Me.bt국세청전송.Size = New System.Drawing.Size(64, 36)
        Me.bt국세청전송.TabIndex = 209
        Me.bt국세청전송.Text = "전송완료"
        Me.ToolTip1.SetToolTip(Me.bt국세청전송, "국세청으로 전송했을 경우 완료 표시(관리자 전용)")
        Me.bt국세청전송.UseVisualStyleBackColor = False
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.BackColor = System.Drawing.Color.Blue
        Me.bt전자계산서.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자계산서.ForeColor = System.Drawing.Color.White
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(296, 426)
        Me.bt전자계산서.Name = "bt전자계산서"
        Me.bt전자계산서.Size = New System.Drawing.Size(64, 36)
        Me.bt전자계산서.TabIndex = 83
        Me.bt전자계산서.Text = "승인완료"
        Me.ToolTip1.SetToolTip(Me.bt전자계산서, "전자계산서시 바로 승인완료되고 표시됨(승인완료는 전자계산서입니다)")
        Me.bt전자계산서.UseVisualStyleBackColor = False
        '
        'ck유효건
        '
        Me.ck유효건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck유효건.AutoSize = True
        Me.ck유효건.Location = New System.Drawing.Point(296, 389)
        Me.ck유효건.Name = "ck유효건"
        Me.ck유효건.Size = New System.Drawing.Size(60, 16)
        Me.ck유효건.TabIndex = 202
        Me.ck유효건.Text = "유효건"
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.ForeColor = System.Drawing.Color.Red
        Me.lb안내.Location = New System.Drawing.Point(367, 370)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(256, 16)
        Me.lb안내.TabIndex = 82
        Me.lb안내.Text = "(세액 있음(면세))"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(685, 420)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "세  액"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(685, 440)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "합  계"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(685, 400)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "공급가액"
        '
        'lb세액
        '
        Me.lb세액.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb세액.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb세액.ForeColor = System.Drawing.Color.Blue
        Me.lb세액.Location = New System.Drawing.Point(745, 422)
        Me.lb세액.Name = "lb세액"
        Me.lb세액.Size = New System.Drawing.Size(104, 16)
        Me.lb세액.TabIndex = 78
        Me.lb세액.Text = "99,999,999,999"
        Me.lb세액.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb합계금액
        '
        Me.lb합계금액.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb합계금액.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계금액.ForeColor = System.Drawing.Color.Blue
        Me.lb합계금액.Location = New System.Drawing.Point(745, 444)
        Me.lb합계금액.Name = "lb합계금액"
        Me.lb합계금액.Size = New System.Drawing.Size(104, 16)
        Me.lb합계금액.TabIndex = 77
        Me.lb합계금액.Text = "999,999,999,999"
        Me.lb합계금액.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb공급가액
        '
        Me.lb공급가액.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb공급가액.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb공급가액.ForeColor = System.Drawing.Color.Blue
        Me.lb공급가액.Location = New System.Drawing.Point(745, 400)
        Me.lb공급가액.Name = "lb공급가액"
        Me.lb공급가액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb공급가액.Size = New System.Drawing.Size(104, 16)
        Me.lb공급가액.TabIndex = 76
        Me.lb공급가액.Text = "999,999,999,999"
        Me.lb공급가액.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(226, 390)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(64, 36)
        Me.bt인쇄.TabIndex = 73
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt불러오기
        '
        Me.bt불러오기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Image = CType(resources.GetObject("bt불러오기.Image"), System.Drawing.Image)
        Me.bt불러오기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt불러오기.Location = New System.Drawing.Point(86, 390)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(64, 36)
        Me.bt불러오기.TabIndex = 72
        Me.bt불러오기.Text = "불러오기"
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(156, 426)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(64, 36)
        Me.bt삭제.TabIndex = 63
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'gb정렬검색
        '
        Me.gb정렬검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb정렬검색.Controls.Add(Me.tb검색2)
        Me.gb정렬검색.Controls.Add(Me.bt검색)
        Me.gb정렬검색.Controls.Add(Me.tb검색)
        Me.gb정렬검색.Controls.Add(Me.cb정렬)
        Me.gb정렬검색.Location = New System.Drawing.Point(505, 388)
        Me.gb정렬검색.Name = "gb정렬검색"
        Me.gb정렬검색.Size = New System.Drawing.Size(176, 72)
        Me.gb정렬검색.TabIndex = 59
        Me.gb정렬검색.TabStop = False
        Me.gb정렬검색.Text = " 정렬 검색"
        '
        'tb검색2
        '
        Me.tb검색2.Location = New System.Drawing.Point(56, 40)
        Me.tb검색2.Name = "tb검색2"
        Me.tb검색2.Size = New System.Drawing.Size(48, 21)
        Me.tb검색2.TabIndex = 40
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(112, 16)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(56, 48)
        Me.bt검색.TabIndex = 39
        Me.bt검색.Text = "검색"
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(8, 40)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(48, 21)
        Me.tb검색.TabIndex = 38
        '
        'cb정렬
        '
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(8, 16)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(96, 20)
        Me.cb정렬.TabIndex = 37
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt수정.BackColor = System.Drawing.Color.Transparent
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(156, 390)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(64, 36)
        Me.bt수정.TabIndex = 62
        Me.bt수정.Text = "수정"
        Me.bt수정.UseVisualStyleBackColor = False
        '
        'bt추가
        '
        Me.bt추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt추가.BackColor = System.Drawing.Color.Transparent
        Me.bt추가.Image = CType(resources.GetObject("bt추가.Image"), System.Drawing.Image)
        Me.bt추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가.Location = New System.Drawing.Point(86, 426)
        Me.bt추가.Name = "bt추가"
        Me.bt추가.Size = New System.Drawing.Size(64, 36)
        Me.bt추가.TabIndex = 61
        Me.bt추가.Text = "추가"
        Me.bt추가.UseVisualStyleBackColor = False
        '
        'dt2
        '
        Me.dt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt2.CustomFormat = "yyyy - MM - dd"
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(197, 366)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(93, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy - MM - dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(86, 366)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(93, 21)
        Me.dt1.TabIndex = 51
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, 2008 년 02월"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.ContextMenu = Me.ContextMenu1
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(948, 353)
        Me.fp.TabIndex = 58
        ToolTipAppearance2.BackColor = System.Drawing.SystemColors.Info
        ToolTipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        ToolTipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = ToolTipAppearance2
        Me.ToolTip1.SetToolTip(Me.fp, "F3를 누르면 자동으로 계산서가 복사됩니다")
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm공급자전자계산서, Me.ctm1건1장, Me.ctm2건1장, Me.ctm공급받는자전자계산서, Me.ctm전자계산서상세내역, Me.ctm공급받는자용전자인쇄조회, Me.ctm복수공급자선택, Me.MenuItem3, Me.ctm외부계산서지정, Me.ctm외부계산서취소, Me.MenuItem1, Me.ctm홈텍스업로드용엑셀저장, Me.ctm홈텍스저장된엑셀을불러오기, Me.ctm구분선, Me.ctm목록인쇄, Me.ctm조회선택계산서, Me.ctm추가선택계산서복사, Me.ctm복사쓰기, Me.ctm복사읽기, Me.ctm거래처정보수정, Me.MenuItem2, Me.ctm인증서업로드, Me.ctm국세청전송방법설정, Me.ctm폭양식디폴트, Me.ctm송신요금확인, Me.ctm휴폐업사업자번호조회, Me.ctm전자계산서자료복원, Me.ctm전자계산서수신인쇄})
        '
        'ctm공급자전자계산서
        '
        Me.ctm공급자전자계산서.Index = 0
        Me.ctm공급자전자계산서.Text = "[전자계산서] 공급자 전자발행"
        '
        'ctm1건1장
        '
        Me.ctm1건1장.Index = 1
        Me.ctm1건1장.Text = "[전자계산서 전용] 1건1장 인쇄/저장"
        '
        'ctm2건1장
        '
        Me.ctm2건1장.Index = 2
        Me.ctm2건1장.Text = "[전자계산서 전용] 2건1장 인쇄/저장"
        '
        'ctm공급받는자전자계산서
        '
        Me.ctm공급받는자전자계산서.Index = 3
        Me.ctm공급받는자전자계산서.Text = "[전자계산서] 회수 및 교부"
        '
        'ctm전자계산서상세내역
        '
        Me.ctm전자계산서상세내역.Index = 4
        Me.ctm전자계산서상세내역.Text = "[전자계산서] 상세내역보기"
        '
        'ctm공급받는자용전자인쇄조회
        '
        Me.ctm공급받는자용전자인쇄조회.Index = 5
        Me.ctm공급받는자용전자인쇄조회.Text = "[전자계산서] 우리회사PDF보기"
        '
        'ctm복수공급자선택
        '
        Me.ctm복수공급자선택.Index = 6
        Me.ctm복수공급자선택.Text = "[전자계산서] 복수공급자선택"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 7
        Me.MenuItem3.Text = "-"
        '
        'ctm외부계산서지정
        '
        Me.ctm외부계산서지정.Index = 8
        Me.ctm외부계산서지정.Text = "외부발행(전자계산서 발행자료) 전환"
        '
        'ctm외부계산서취소
        '
        Me.ctm외부계산서취소.Index = 9
        Me.ctm외부계산서취소.Text = "외부발행(전자계산서 발행자료) 해제"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 10
        Me.MenuItem1.Text = "-"
        '
        'ctm홈텍스업로드용엑셀저장
        '
        Me.ctm홈텍스업로드용엑셀저장.Index = 11
        Me.ctm홈텍스업로드용엑셀저장.Text = "[홈택스전용] 조회된 자료로 '홈택스 업로드용 엑셀' 파일 생성"
        '
        'ctm홈텍스저장된엑셀을불러오기
        '
        Me.ctm홈텍스저장된엑셀을불러오기.Index = 12
        Me.ctm홈텍스저장된엑셀을불러오기.Text = "[홈택스전용] 별도작성 홈택스 업로드용 엑셀파일 자료 읽기"
        '
        'ctm구분선
        '
        Me.ctm구분선.Index = 13
        Me.ctm구분선.Text = "-"
        '
        'ctm목록인쇄
        '
        Me.ctm목록인쇄.Index = 14
        Me.ctm목록인쇄.Text = "현재 조회목록 인쇄"
        '
        'ctm조회선택계산서
        '
        Me.ctm조회선택계산서.Index = 15
        Me.ctm조회선택계산서.Text = "조회에서 선택된 계산서(가장 최근 추가 분)"
        '
        'ctm추가선택계산서복사
        '
        Me.ctm추가선택계산서복사.Index = 16
        Me.ctm추가선택계산서복사.Text = "추가 입력중인 계산서"
        '
        'ctm복사쓰기
        '
        Me.ctm복사쓰기.Index = 17
        Me.ctm복사쓰기.Text = "계산서레이스 전체 공급자로서 등록 및 계약 [설정정보 보냄]"
        '
        'ctm복사읽기
        '
        Me.ctm복사읽기.Index = 18
        Me.ctm복사읽기.Text = "계산서레이스 전체 공급받는자로서 등록 및 계약 [설정정보 받음]"
        '
        'ctm거래처정보수정
        '
        Me.ctm거래처정보수정.Index = 19
        Me.ctm거래처정보수정.Text = "거래처정보 수정(전자계산서 전용)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 20
        Me.MenuItem2.Text = "-"
        '
        'ctm인증서업로드
        '
        Me.ctm인증서업로드.Index = 21
        Me.ctm인증서업로드.Text = "인증서 업로드"
        '
        'ctm국세청전송방법설정
        '
        Me.ctm국세청전송방법설정.Index = 22
        Me.ctm국세청전송방법설정.Text = "국세청 전자세금 전송방법 설정"
        '
        'ctm폭양식디폴트
        '
        Me.ctm폭양식디폴트.Index = 23
        Me.ctm폭양식디폴트.Text = "전자계산서 양식 설정"
        '
        'ctm송신요금확인
        '
        Me.ctm송신요금확인.Index = 24
        Me.ctm송신요금확인.Text = "전자계산서 송신요금 조회[매출필요]"
        '
        'ctm휴폐업사업자번호조회
        '
        Me.ctm휴폐업사업자번호조회.Index = 25
        Me.ctm휴폐업사업자번호조회.Text = "국세청 휴폐업 사업자번호 조회"
        '
        'ctm전자계산서자료복원
        '
        Me.ctm전자계산서자료복원.Index = 26
        Me.ctm전자계산서자료복원.Text = "전자세금계산서 전송자료 복원[이전 발행이력이 있어야 함]"
        '
        'ctm전자계산서수신인쇄
        '
        Me.ctm전자계산서수신인쇄.Index = 27
        Me.ctm전자계산서수신인쇄.Text = "전자계산서 수신자료 인쇄[특정기간에 교부받은 수신자료 인쇄]"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(178, 370)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(859, 396)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 64)
        Me.bt종료.TabIndex = 60
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt전자세금dummy
        '
        Me.bt전자세금dummy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자세금dummy.BackColor = System.Drawing.Color.RoyalBlue
        Me.bt전자세금dummy.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자세금dummy.ForeColor = System.Drawing.Color.White
        Me.bt전자세금dummy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자세금dummy.Location = New System.Drawing.Point(865, 412)
        Me.bt전자세금dummy.Name = "bt전자세금dummy"
        Me.bt전자세금dummy.Size = New System.Drawing.Size(73, 36)
        Me.bt전자세금dummy.TabIndex = 218
        Me.bt전자세금dummy.Text = "X"
        Me.ToolTip1.SetToolTip(Me.bt전자세금dummy, "국세청으로 전송했을 경우 완료 표시(관리자 전용)")
        Me.bt전자세금dummy.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.cb과세면세영세)
        Me.GroupBox4.Controls.Add(Me.rd매출)
        Me.GroupBox4.Controls.Add(Me.rd매입)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 358)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(69, 102)
        Me.GroupBox4.TabIndex = 208
        Me.GroupBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(9, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 220
        Me.Label7.Text = "과면영세"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb과세면세영세
        '
        Me.cb과세면세영세.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb과세면세영세.Items.AddRange(New Object() {"전체", "과세", "면세", "영세"})
        Me.cb과세면세영세.Location = New System.Drawing.Point(6, 78)
        Me.cb과세면세영세.Name = "cb과세면세영세"
        Me.cb과세면세영세.Size = New System.Drawing.Size(57, 20)
        Me.cb과세면세영세.TabIndex = 41
        '
        'rd매출
        '
        Me.rd매출.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd매출.AutoSize = True
        Me.rd매출.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매출.ForeColor = System.Drawing.Color.Red
        Me.rd매출.Location = New System.Drawing.Point(6, 13)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(59, 19)
        Me.rd매출.TabIndex = 66
        Me.rd매출.Text = "매출"
        '
        'rd매입
        '
        Me.rd매입.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd매입.AutoSize = True
        Me.rd매입.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매입.ForeColor = System.Drawing.Color.Blue
        Me.rd매입.Location = New System.Drawing.Point(6, 36)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(59, 19)
        Me.rd매입.TabIndex = 67
        Me.rd매입.Text = "매입"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt휴폐업사업자번호조회)
        Me.TabPage2.Controls.Add(Me.tb당초승인번호)
        Me.TabPage2.Controls.Add(Me.bt당초승인번호)
        Me.TabPage2.Controls.Add(Me.bt저장후전자발행)
        Me.TabPage2.Controls.Add(Me.bt저장후종이인쇄)
        Me.TabPage2.Controls.Add(Me.ck최근설정기억)
        Me.TabPage2.Controls.Add(Me.bt수정사유등록)
        Me.TabPage2.Controls.Add(Me.bt수정사유일)
        Me.TabPage2.Controls.Add(Me.dt수정사유)
        Me.TabPage2.Controls.Add(Me.bt공급자등록)
        Me.TabPage2.Controls.Add(Me.ck비과세나누기)
        Me.TabPage2.Controls.Add(Me.ck작성일자인쇄생략)
        Me.TabPage2.Controls.Add(Me.gb거래처)
        Me.TabPage2.Controls.Add(Me.bt입력취소)
        Me.TabPage2.Controls.Add(Me.bt저장)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.dt거래4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.dt거래3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.dt거래2)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.dt거래1)
        Me.TabPage2.Controls.Add(Me.bt발주일자)
        Me.TabPage2.Controls.Add(Me.dt작성)
        Me.TabPage2.Controls.Add(Me.gb실거래내역검색)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.Fp매출)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(964, 489)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "전자세금계산서 설정"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'bt휴폐업사업자번호조회
        '
        Me.bt휴폐업사업자번호조회.Location = New System.Drawing.Point(688, 54)
        Me.bt휴폐업사업자번호조회.Name = "bt휴폐업사업자번호조회"
        Me.bt휴폐업사업자번호조회.Size = New System.Drawing.Size(88, 40)
        Me.bt휴폐업사업자번호조회.TabIndex = 183
        Me.bt휴폐업사업자번호조회.Text = "휴폐업사업자번호 조회"
        '
        'tb당초승인번호
        '
        Me.tb당초승인번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb당초승인번호.Location = New System.Drawing.Point(782, 239)
        Me.tb당초승인번호.Name = "tb당초승인번호"
        Me.tb당초승인번호.Size = New System.Drawing.Size(165, 21)
        Me.tb당초승인번호.TabIndex = 182
        '
        'bt당초승인번호
        '
        Me.bt당초승인번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt당초승인번호.ForeColor = System.Drawing.Color.Blue
        Me.bt당초승인번호.Location = New System.Drawing.Point(689, 238)
        Me.bt당초승인번호.Name = "bt당초승인번호"
        Me.bt당초승인번호.Size = New System.Drawing.Size(87, 23)
        Me.bt당초승인번호.TabIndex = 181
        Me.bt당초승인번호.Text = "당초승인번호"
        Me.bt당초승인번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt저장후전자발행
        '
        Me.bt저장후전자발행.ForeColor = System.Drawing.Color.Blue
        Me.bt저장후전자발행.Image = CType(resources.GetObject("bt저장후전자발행.Image"), System.Drawing.Image)
        Me.bt저장후전자발행.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장후전자발행.Location = New System.Drawing.Point(867, 54)
        Me.bt저장후전자발행.Name = "bt저장후전자발행"
        Me.bt저장후전자발행.Size = New System.Drawing.Size(80, 40)
        Me.bt저장후전자발행.TabIndex = 180
        Me.bt저장후전자발행.Text = "다음저장시 전자세금 자동발행"
        Me.bt저장후전자발행.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt저장후종이인쇄
        '
        Me.bt저장후종이인쇄.ForeColor = System.Drawing.Color.Blue
        Me.bt저장후종이인쇄.Image = CType(resources.GetObject("bt저장후종이인쇄.Image"), System.Drawing.Image)
        Me.bt저장후종이인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장후종이인쇄.Location = New System.Drawing.Point(784, 54)
        Me.bt저장후종이인쇄.Name = "bt저장후종이인쇄"
        Me.bt저장후종이인쇄.Size = New System.Drawing.Size(80, 40)
        Me.bt저장후종이인쇄.TabIndex = 179
        Me.bt저장후종이인쇄.Text = "다음저장시 종이계산서 자동인쇄"
        Me.bt저장후종이인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ck최근설정기억
        '
        Me.ck최근설정기억.ForeColor = System.Drawing.Color.Red
        Me.ck최근설정기억.Location = New System.Drawing.Point(876, 111)
        Me.ck최근설정기억.Name = "ck최근설정기억"
        Me.ck최근설정기억.Size = New System.Drawing.Size(74, 37)
        Me.ck최근설정기억.TabIndex = 178
        Me.ck최근설정기억.Text = "최근설정 기억하기"
        '
        'bt수정사유등록
        '
        Me.bt수정사유등록.BackColor = System.Drawing.Color.Transparent
        Me.bt수정사유등록.Location = New System.Drawing.Point(879, 210)
        Me.bt수정사유등록.Name = "bt수정사유등록"
        Me.bt수정사유등록.Size = New System.Drawing.Size(68, 24)
        Me.bt수정사유등록.TabIndex = 177
        Me.bt수정사유등록.Text = "수정사유등록"
        Me.bt수정사유등록.UseVisualStyleBackColor = False
        '
        'bt수정사유일
        '
        Me.bt수정사유일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt수정사유일.ForeColor = System.Drawing.Color.Blue
        Me.bt수정사유일.Location = New System.Drawing.Point(689, 211)
        Me.bt수정사유일.Name = "bt수정사유일"
        Me.bt수정사유일.Size = New System.Drawing.Size(87, 23)
        Me.bt수정사유일.TabIndex = 92
        Me.bt수정사유일.Text = "수정사유일"
        Me.bt수정사유일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt수정사유
        '
        Me.dt수정사유.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt수정사유.CustomFormat = "yyyy-MM-dd"
        Me.dt수정사유.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt수정사유.Location = New System.Drawing.Point(782, 212)
        Me.dt수정사유.Name = "dt수정사유"
        Me.dt수정사유.Size = New System.Drawing.Size(91, 21)
        Me.dt수정사유.TabIndex = 91
        '
        'bt공급자등록
        '
        Me.bt공급자등록.Location = New System.Drawing.Point(688, 8)
        Me.bt공급자등록.Name = "bt공급자등록"
        Me.bt공급자등록.Size = New System.Drawing.Size(88, 40)
        Me.bt공급자등록.TabIndex = 90
        Me.bt공급자등록.Text = "계약 및 공급자등록"
        '
        'ck비과세나누기
        '
        Me.ck비과세나누기.Checked = True
        Me.ck비과세나누기.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck비과세나누기.Location = New System.Drawing.Point(689, 267)
        Me.ck비과세나누기.Name = "ck비과세나누기"
        Me.ck비과세나누기.Size = New System.Drawing.Size(128, 20)
        Me.ck비과세나누기.TabIndex = 89
        Me.ck비과세나누기.Text = "비과세 건 나누기"
        '
        'ck작성일자인쇄생략
        '
        Me.ck작성일자인쇄생략.Location = New System.Drawing.Point(868, 284)
        Me.ck작성일자인쇄생략.Name = "ck작성일자인쇄생략"
        Me.ck작성일자인쇄생략.Size = New System.Drawing.Size(48, 37)
        Me.ck작성일자인쇄생략.TabIndex = 88
        Me.ck작성일자인쇄생략.Text = "인쇄생략"
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.cb부서담당호출)
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Controls.Add(Me.lb거래처코드)
        Me.gb거래처.ForeColor = System.Drawing.Color.Black
        Me.gb거래처.Location = New System.Drawing.Point(8, 408)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(490, 75)
        Me.gb거래처.TabIndex = 0
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = " 거래처"
        '
        'cb부서담당호출
        '
        Me.cb부서담당호출.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부서담당호출.Location = New System.Drawing.Point(9, 44)
        Me.cb부서담당호출.MaxDropDownItems = 100
        Me.cb부서담당호출.Name = "cb부서담당호출"
        Me.cb부서담당호출.Size = New System.Drawing.Size(475, 20)
        Me.cb부서담당호출.TabIndex = 119
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(8, 14)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 25)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "거래처"
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(104, 16)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처.TabIndex = 0
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처코드.Location = New System.Drawing.Point(214, 20)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(75, 12)
        Me.lb거래처코드.TabIndex = 78
        Me.lb거래처코드.Text = "거래처코드 : "
        '
        'bt입력취소
        '
        Me.bt입력취소.Image = CType(resources.GetObject("bt입력취소.Image"), System.Drawing.Image)
        Me.bt입력취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입력취소.Location = New System.Drawing.Point(867, 8)
        Me.bt입력취소.Name = "bt입력취소"
        Me.bt입력취소.Size = New System.Drawing.Size(80, 40)
        Me.bt입력취소.TabIndex = 83
        Me.bt입력취소.Text = "다음저장시 거래처정보 입력/수정"
        Me.bt입력취소.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt저장
        '
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(784, 8)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(80, 40)
        Me.bt저장.TabIndex = 82
        Me.bt저장.Text = "다음저장시 작성란 초기화"
        Me.bt저장.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd공란)
        Me.GroupBox2.Controls.Add(Me.rd영수)
        Me.GroupBox2.Controls.Add(Me.rd청구)
        Me.GroupBox2.Location = New System.Drawing.Point(688, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 48)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "영수/청구"
        '
        'rd공란
        '
        Me.rd공란.Location = New System.Drawing.Point(128, 16)
        Me.rd공란.Name = "rd공란"
        Me.rd공란.Size = New System.Drawing.Size(48, 24)
        Me.rd공란.TabIndex = 80
        Me.rd공란.Text = "공란"
        '
        'rd영수
        '
        Me.rd영수.Location = New System.Drawing.Point(16, 16)
        Me.rd영수.Name = "rd영수"
        Me.rd영수.Size = New System.Drawing.Size(48, 24)
        Me.rd영수.TabIndex = 78
        Me.rd영수.Text = "영수"
        '
        'rd청구
        '
        Me.rd청구.Location = New System.Drawing.Point(72, 16)
        Me.rd청구.Name = "rd청구"
        Me.rd청구.Size = New System.Drawing.Size(48, 24)
        Me.rd청구.TabIndex = 79
        Me.rd청구.Text = "청구"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(689, 389)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 77
        Me.Button4.Text = "4차수금일"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래4
        '
        Me.dt거래4.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래4.CustomFormat = "yyyy-MM-dd"
        Me.dt거래4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래4.Location = New System.Drawing.Point(771, 389)
        Me.dt거래4.Name = "dt거래4"
        Me.dt거래4.Size = New System.Drawing.Size(91, 21)
        Me.dt거래4.TabIndex = 76
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(689, 364)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 75
        Me.Button3.Text = "3차수금일"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래3
        '
        Me.dt거래3.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래3.CustomFormat = "yyyy-MM-dd"
        Me.dt거래3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래3.Location = New System.Drawing.Point(771, 364)
        Me.dt거래3.Name = "dt거래3"
        Me.dt거래3.Size = New System.Drawing.Size(91, 21)
        Me.dt거래3.TabIndex = 74
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(689, 339)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 73
        Me.Button2.Text = "2차수금일"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래2
        '
        Me.dt거래2.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래2.CustomFormat = "yyyy-MM-dd"
        Me.dt거래2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래2.Location = New System.Drawing.Point(771, 339)
        Me.dt거래2.Name = "dt거래2"
        Me.dt거래2.Size = New System.Drawing.Size(91, 21)
        Me.dt거래2.TabIndex = 72
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(689, 314)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "1차수금일"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래1
        '
        Me.dt거래1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래1.CustomFormat = "yyyy-MM-dd"
        Me.dt거래1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래1.Location = New System.Drawing.Point(771, 314)
        Me.dt거래1.Name = "dt거래1"
        Me.dt거래1.Size = New System.Drawing.Size(91, 21)
        Me.dt거래1.TabIndex = 70
        '
        'bt발주일자
        '
        Me.bt발주일자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발주일자.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt발주일자.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt발주일자.Location = New System.Drawing.Point(689, 289)
        Me.bt발주일자.Name = "bt발주일자"
        Me.bt발주일자.Size = New System.Drawing.Size(75, 23)
        Me.bt발주일자.TabIndex = 69
        Me.bt발주일자.Text = "발주일자"
        Me.bt발주일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt작성
        '
        Me.dt작성.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt작성.CustomFormat = "yyyy-MM-dd"
        Me.dt작성.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt작성.Location = New System.Drawing.Point(771, 289)
        Me.dt작성.Name = "dt작성"
        Me.dt작성.Size = New System.Drawing.Size(92, 21)
        Me.dt작성.TabIndex = 68
        '
        'gb실거래내역검색
        '
        Me.gb실거래내역검색.Controls.Add(Me.bt전일)
        Me.gb실거래내역검색.Controls.Add(Me.bt전주)
        Me.gb실거래내역검색.Controls.Add(Me.bt금주)
        Me.gb실거래내역검색.Controls.Add(Me.bt전월)
        Me.gb실거래내역검색.Controls.Add(Me.bt금월)
        Me.gb실거래내역검색.Controls.Add(Me.bt오늘)
        Me.gb실거래내역검색.Controls.Add(Me.ck미발행분)
        Me.gb실거래내역검색.Controls.Add(Me.ck수금액기준)
        Me.gb실거래내역검색.Controls.Add(Me.dt거래검색2)
        Me.gb실거래내역검색.Controls.Add(Me.dt거래검색1)
        Me.gb실거래내역검색.Controls.Add(Me.Label1)
        Me.gb실거래내역검색.Controls.Add(Me.bt거래검색)
        Me.gb실거래내역검색.Location = New System.Drawing.Point(504, 416)
        Me.gb실거래내역검색.Name = "gb실거래내역검색"
        Me.gb실거래내역검색.Size = New System.Drawing.Size(408, 67)
        Me.gb실거래내역검색.TabIndex = 83
        Me.gb실거래내역검색.TabStop = False
        Me.gb실거래내역검색.Text = "실거래 내역 검색"
        '
        'ck미발행분
        '
        Me.ck미발행분.Location = New System.Drawing.Point(309, 32)
        Me.ck미발행분.Name = "ck미발행분"
        Me.ck미발행분.Size = New System.Drawing.Size(86, 20)
        Me.ck미발행분.TabIndex = 91
        Me.ck미발행분.Text = "발행분제외"
        '
        'ck수금액기준
        '
        Me.ck수금액기준.Location = New System.Drawing.Point(309, 13)
        Me.ck수금액기준.Name = "ck수금액기준"
        Me.ck수금액기준.Size = New System.Drawing.Size(86, 20)
        Me.ck수금액기준.TabIndex = 90
        Me.ck수금액기준.Text = "수금액기준"
        '
        'dt거래검색2
        '
        Me.dt거래검색2.CustomFormat = "yyyy-MM-dd"
        Me.dt거래검색2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래검색2.Location = New System.Drawing.Point(126, 16)
        Me.dt거래검색2.Name = "dt거래검색2"
        Me.dt거래검색2.Size = New System.Drawing.Size(91, 21)
        Me.dt거래검색2.TabIndex = 52
        '
        'dt거래검색1
        '
        Me.dt거래검색1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래검색1.CustomFormat = "yyyy-MM-dd"
        Me.dt거래검색1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래검색1.Location = New System.Drawing.Point(8, 17)
        Me.dt거래검색1.Name = "dt거래검색1"
        Me.dt거래검색1.Size = New System.Drawing.Size(91, 21)
        Me.dt거래검색1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(105, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt거래검색
        '
        Me.bt거래검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래검색.Image = CType(resources.GetObject("bt거래검색.Image"), System.Drawing.Image)
        Me.bt거래검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래검색.Location = New System.Drawing.Point(223, 14)
        Me.bt거래검색.Name = "bt거래검색"
        Me.bt거래검색.Size = New System.Drawing.Size(80, 23)
        Me.bt거래검색.TabIndex = 82
        Me.bt거래검색.Text = "수금내역   "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rd비과세)
        Me.GroupBox3.Controls.Add(Me.rd과세)
        Me.GroupBox3.Controls.Add(Me.rd면세)
        Me.GroupBox3.Controls.Add(Me.rd영세)
        Me.GroupBox3.Location = New System.Drawing.Point(688, 154)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 48)
        Me.GroupBox3.TabIndex = 81
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "비과세/면세/영세"
        '
        'rd비과세
        '
        Me.rd비과세.Location = New System.Drawing.Point(112, 16)
        Me.rd비과세.Name = "rd비과세"
        Me.rd비과세.Size = New System.Drawing.Size(56, 24)
        Me.rd비과세.TabIndex = 80
        Me.rd비과세.Text = "비과세"
        '
        'rd과세
        '
        Me.rd과세.Location = New System.Drawing.Point(16, 16)
        Me.rd과세.Name = "rd과세"
        Me.rd과세.Size = New System.Drawing.Size(48, 24)
        Me.rd과세.TabIndex = 78
        Me.rd과세.Text = "과세"
        '
        'rd면세
        '
        Me.rd면세.Location = New System.Drawing.Point(64, 16)
        Me.rd면세.Name = "rd면세"
        Me.rd면세.Size = New System.Drawing.Size(48, 24)
        Me.rd면세.TabIndex = 79
        Me.rd면세.Text = "면세"
        '
        'rd영세
        '
        Me.rd영세.Location = New System.Drawing.Point(168, 16)
        Me.rd영세.Name = "rd영세"
        Me.rd영세.Size = New System.Drawing.Size(48, 24)
        Me.rd영세.TabIndex = 90
        Me.rd영세.Text = "영세"
        '
        'Fp매출
        '
        Me.Fp매출.AccessibleDescription = "fp매출, Sheet1, Row 0, Column 0, 8월"
        Me.Fp매출.AllowCellOverflow = True
        Me.Fp매출.AllowDragDrop = True
        Me.Fp매출.BackColor = System.Drawing.SystemColors.Control
        Me.Fp매출.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
        Me.Fp매출.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp매출.Location = New System.Drawing.Point(0, 0)
        Me.Fp매출.Name = "Fp매출"
        Me.Fp매출.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS매출})
        Me.Fp매출.Size = New System.Drawing.Size(682, 402)
        Me.Fp매출.TabIndex = 87
        Me.Fp매출.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font("굴림", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Fp매출.TabStrip.ActiveSheetTab.Size = -1
        Me.Fp매출.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Never
        Me.Fp매출.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.Fp매출.TabStrip.DefaultSheetTab.Size = -1
        Me.Fp매출.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.Fp매출.TabStripRatio = 0.6
        ToolTipAppearance3.BackColor = System.Drawing.SystemColors.Info
        ToolTipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        ToolTipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp매출.TextTipAppearance = ToolTipAppearance3
        Me.Fp매출.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpS매출
        '
        Me.FpS매출.Reset()
        Me.FpS매출.SheetName = "Sheet1"
        Me.FpS매출.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS매출.ColumnCount = 32
        Me.FpS매출.RowCount = 19
        Me.FpS매출.AutoUpdateNotes = True
        Me.FpS매출.Cells.Get(0, 0).ColumnSpan = 17
        Me.FpS매출.Cells.Get(0, 0).RowSpan = 2
        Me.FpS매출.Cells.Get(0, 17).ColumnSpan = 9
        Me.FpS매출.Cells.Get(0, 17).Value = ""
        Me.FpS매출.Cells.Get(0, 26).ColumnSpan = 2
        Me.FpS매출.Cells.Get(0, 28).Value = ""
        Me.FpS매출.Cells.Get(0, 29).ColumnSpan = 2
        Me.FpS매출.Cells.Get(0, 31).Value = ""
        Me.FpS매출.Cells.Get(1, 17).ColumnSpan = 9
        Me.FpS매출.Cells.Get(1, 17).Value = ""
        Me.FpS매출.Cells.Get(1, 26).ColumnSpan = 6
        TextCellType1.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.FpS매출.Cells.Get(2, 0).CellType = TextCellType1
        Me.FpS매출.Cells.Get(2, 0).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS매출.Cells.Get(2, 0).RowSpan = 7
        Me.FpS매출.Cells.Get(2, 0).Value = ""
        Me.FpS매출.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS매출.Cells.Get(2, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(2, 1).Value = ""
        Me.FpS매출.Cells.Get(2, 4).ColumnSpan = 6
        Me.FpS매출.Cells.Get(2, 10).Value = ""
        Me.FpS매출.Cells.Get(2, 11).ColumnSpan = 5
        Me.FpS매출.Cells.Get(2, 16).CellType = TextCellType1
        Me.FpS매출.Cells.Get(2, 16).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS매출.Cells.Get(2, 16).RowSpan = 7
        Me.FpS매출.Cells.Get(2, 16).Value = ""
        Me.FpS매출.Cells.Get(2, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpS매출.Cells.Get(2, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(2, 17).Value = ""
        Me.FpS매출.Cells.Get(2, 20).ColumnSpan = 6
        Me.FpS매출.Cells.Get(2, 26).Value = ""
        Me.FpS매출.Cells.Get(2, 27).ColumnSpan = 5
        Me.FpS매출.Cells.Get(3, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(3, 1).Value = ""
        Me.FpS매출.Cells.Get(3, 4).ColumnSpan = 6
        Me.FpS매출.Cells.Get(3, 10).CellType = TextCellType1
        Me.FpS매출.Cells.Get(3, 10).Value = ""
        Me.FpS매출.Cells.Get(3, 11).ColumnSpan = 5
        Me.FpS매출.Cells.Get(3, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(3, 17).Value = ""
        Me.FpS매출.Cells.Get(3, 20).ColumnSpan = 6
        Me.FpS매출.Cells.Get(3, 26).CellType = TextCellType1
        Me.FpS매출.Cells.Get(3, 26).Value = ""
        Me.FpS매출.Cells.Get(3, 27).ColumnSpan = 5
        Me.FpS매출.Cells.Get(3, 31).Value = ""
        Me.FpS매출.Cells.Get(4, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(4, 1).Value = ""
        Me.FpS매출.Cells.Get(4, 4).ColumnSpan = 12
        Me.FpS매출.Cells.Get(4, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(4, 17).Value = ""
        Me.FpS매출.Cells.Get(4, 20).ColumnSpan = 12
        Me.FpS매출.Cells.Get(5, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(5, 1).Value = ""
        Me.FpS매출.Cells.Get(5, 4).ColumnSpan = 6
        Me.FpS매출.Cells.Get(5, 10).CellType = TextCellType1
        Me.FpS매출.Cells.Get(5, 10).Value = ""
        Me.FpS매출.Cells.Get(5, 11).ColumnSpan = 5
        Me.FpS매출.Cells.Get(5, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(5, 17).Value = ""
        Me.FpS매출.Cells.Get(5, 20).ColumnSpan = 6
        Me.FpS매출.Cells.Get(5, 26).CellType = TextCellType1
        Me.FpS매출.Cells.Get(5, 26).Value = ""
        Me.FpS매출.Cells.Get(5, 27).ColumnSpan = 5
        Me.FpS매출.Cells.Get(6, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(6, 1).Value = ""
        Me.FpS매출.Cells.Get(6, 4).ColumnSpan = 5
        Me.FpS매출.Cells.Get(6, 9).ColumnSpan = 2
        Me.FpS매출.Cells.Get(6, 9).Value = ""
        Me.FpS매출.Cells.Get(6, 11).ColumnSpan = 5
        Me.FpS매출.Cells.Get(6, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(6, 17).Value = ""
        Me.FpS매출.Cells.Get(6, 20).ColumnSpan = 5
        Me.FpS매출.Cells.Get(6, 25).ColumnSpan = 2
        Me.FpS매출.Cells.Get(6, 25).Value = ""
        Me.FpS매출.Cells.Get(6, 27).ColumnSpan = 5
        Me.FpS매출.Cells.Get(7, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(7, 1).Value = ""
        Me.FpS매출.Cells.Get(7, 4).ColumnSpan = 12
        Me.FpS매출.Cells.Get(7, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(7, 17).Value = ""
        Me.FpS매출.Cells.Get(7, 20).ColumnSpan = 12
        Me.FpS매출.Cells.Get(8, 1).ColumnSpan = 3
        Me.FpS매출.Cells.Get(8, 1).Value = ""
        Me.FpS매출.Cells.Get(8, 4).ColumnSpan = 12
        Me.FpS매출.Cells.Get(8, 17).ColumnSpan = 3
        Me.FpS매출.Cells.Get(8, 17).Value = ""
        Me.FpS매출.Cells.Get(8, 20).ColumnSpan = 12
        Me.FpS매출.Cells.Get(9, 0).ColumnSpan = 4
        Me.FpS매출.Cells.Get(9, 0).Value = ""
        Me.FpS매출.Cells.Get(9, 4).ColumnSpan = 13
        Me.FpS매출.Cells.Get(9, 4).Value = ""
        Me.FpS매출.Cells.Get(9, 17).ColumnSpan = 8
        Me.FpS매출.Cells.Get(9, 17).Value = ""
        Me.FpS매출.Cells.Get(9, 25).ColumnSpan = 7
        Me.FpS매출.Cells.Get(9, 25).Value = ""
        Me.FpS매출.Cells.Get(10, 0).ColumnSpan = 4
        Me.FpS매출.Cells.Get(10, 2).Value = ""
        Me.FpS매출.Cells.Get(10, 3).Value = ""
        Me.FpS매출.Cells.Get(10, 4).ColumnSpan = 13
        Me.FpS매출.Cells.Get(10, 6).Value = ""
        Me.FpS매출.Cells.Get(10, 7).Value = ""
        Me.FpS매출.Cells.Get(10, 8).Value = ""
        Me.FpS매출.Cells.Get(10, 9).Value = ""
        Me.FpS매출.Cells.Get(10, 10).Value = ""
        Me.FpS매출.Cells.Get(10, 11).Value = ""
        Me.FpS매출.Cells.Get(10, 12).Value = ""
        Me.FpS매출.Cells.Get(10, 13).Value = ""
        Me.FpS매출.Cells.Get(10, 14).Value = ""
        Me.FpS매출.Cells.Get(10, 15).Value = ""
        Me.FpS매출.Cells.Get(10, 16).Value = ""
        Me.FpS매출.Cells.Get(10, 17).ColumnSpan = 8
        Me.FpS매출.Cells.Get(10, 18).Value = ""
        Me.FpS매출.Cells.Get(10, 19).Value = ""
        Me.FpS매출.Cells.Get(10, 20).Value = ""
        Me.FpS매출.Cells.Get(10, 21).Value = ""
        Me.FpS매출.Cells.Get(10, 22).Value = ""
        Me.FpS매출.Cells.Get(10, 23).Value = ""
        Me.FpS매출.Cells.Get(10, 24).Value = ""
        Me.FpS매출.Cells.Get(10, 25).ColumnSpan = 7
        Me.FpS매출.Cells.Get(10, 26).Value = ""
        Me.FpS매출.Cells.Get(11, 0).ColumnSpan = 4
        Me.FpS매출.Cells.Get(11, 0).Value = ""
        Me.FpS매출.Cells.Get(11, 4).ColumnSpan = 28
        Me.FpS매출.Cells.Get(12, 0).Value = ""
        Me.FpS매출.Cells.Get(12, 1).Value = ""
        Me.FpS매출.Cells.Get(12, 2).ColumnSpan = 6
        Me.FpS매출.Cells.Get(12, 2).Value = ""
        Me.FpS매출.Cells.Get(12, 8).ColumnSpan = 3
        Me.FpS매출.Cells.Get(12, 8).Value = ""
        Me.FpS매출.Cells.Get(12, 11).ColumnSpan = 3
        Me.FpS매출.Cells.Get(12, 11).Value = ""
        Me.FpS매출.Cells.Get(12, 14).ColumnSpan = 5
        Me.FpS매출.Cells.Get(12, 14).Value = ""
        Me.FpS매출.Cells.Get(12, 19).ColumnSpan = 6
        Me.FpS매출.Cells.Get(12, 19).Value = ""
        Me.FpS매출.Cells.Get(12, 25).ColumnSpan = 5
        Me.FpS매출.Cells.Get(12, 25).Value = ""
        Me.FpS매출.Cells.Get(12, 30).ColumnSpan = 2
        Me.FpS매출.Cells.Get(12, 30).Value = ""
        Me.FpS매출.Cells.Get(13, 2).ColumnSpan = 6
        Me.FpS매출.Cells.Get(13, 8).ColumnSpan = 3
        Me.FpS매출.Cells.Get(13, 11).ColumnSpan = 3
        Me.FpS매출.Cells.Get(13, 14).ColumnSpan = 5
        Me.FpS매출.Cells.Get(13, 19).ColumnSpan = 6
        Me.FpS매출.Cells.Get(13, 25).ColumnSpan = 5
        Me.FpS매출.Cells.Get(13, 30).ColumnSpan = 2
        Me.FpS매출.Cells.Get(14, 2).ColumnSpan = 6
        Me.FpS매출.Cells.Get(14, 8).ColumnSpan = 3
        Me.FpS매출.Cells.Get(14, 11).ColumnSpan = 3
        Me.FpS매출.Cells.Get(14, 14).ColumnSpan = 5
        Me.FpS매출.Cells.Get(14, 19).ColumnSpan = 6
        Me.FpS매출.Cells.Get(14, 25).ColumnSpan = 5
        Me.FpS매출.Cells.Get(14, 30).ColumnSpan = 2
        Me.FpS매출.Cells.Get(15, 2).ColumnSpan = 6
        Me.FpS매출.Cells.Get(15, 8).ColumnSpan = 3
        Me.FpS매출.Cells.Get(15, 11).ColumnSpan = 3
        Me.FpS매출.Cells.Get(15, 14).ColumnSpan = 5
        Me.FpS매출.Cells.Get(15, 19).ColumnSpan = 6
        Me.FpS매출.Cells.Get(15, 25).ColumnSpan = 5
        Me.FpS매출.Cells.Get(15, 30).ColumnSpan = 2
        Me.FpS매출.Cells.Get(16, 2).ColumnSpan = 6
        Me.FpS매출.Cells.Get(16, 8).ColumnSpan = 3
        Me.FpS매출.Cells.Get(16, 11).ColumnSpan = 3
        Me.FpS매출.Cells.Get(16, 14).ColumnSpan = 5
        Me.FpS매출.Cells.Get(16, 19).ColumnSpan = 6
        Me.FpS매출.Cells.Get(16, 25).ColumnSpan = 5
        Me.FpS매출.Cells.Get(16, 30).ColumnSpan = 2
        Me.FpS매출.Cells.Get(17, 0).ColumnSpan = 5
        Me.FpS매출.Cells.Get(17, 0).Value = ""
        Me.FpS매출.Cells.Get(17, 5).ColumnSpan = 5
        Me.FpS매출.Cells.Get(17, 5).Value = ""
        Me.FpS매출.Cells.Get(17, 10).ColumnSpan = 5
        Me.FpS매출.Cells.Get(17, 10).Value = ""
        Me.FpS매출.Cells.Get(17, 15).ColumnSpan = 5
        Me.FpS매출.Cells.Get(17, 15).Value = ""
        Me.FpS매출.Cells.Get(17, 20).ColumnSpan = 5
        Me.FpS매출.Cells.Get(17, 20).Value = ""
        Me.FpS매출.Cells.Get(17, 25).ColumnSpan = 4
        Me.FpS매출.Cells.Get(17, 25).RowSpan = 2
        Me.FpS매출.Cells.Get(17, 25).Value = ""
        Me.FpS매출.Cells.Get(17, 29).ColumnSpan = 2
        Me.FpS매출.Cells.Get(17, 29).RowSpan = 2
        Me.FpS매출.Cells.Get(17, 31).RowSpan = 2
        Me.FpS매출.Cells.Get(17, 31).Value = ""
        Me.FpS매출.Cells.Get(18, 0).ColumnSpan = 5
        Me.FpS매출.Cells.Get(18, 5).ColumnSpan = 5
        Me.FpS매출.Cells.Get(18, 10).ColumnSpan = 5
        Me.FpS매출.Cells.Get(18, 15).ColumnSpan = 5
        Me.FpS매출.Cells.Get(18, 20).ColumnSpan = 5
        Me.FpS매출.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.FpS매출.Columns.Default.Width = 64.0!
        Me.FpS매출.Columns.Get(0).Width = 21.0!
        Me.FpS매출.Columns.Get(1).Width = 21.0!
        Me.FpS매출.Columns.Get(2).Width = 21.0!
        Me.FpS매출.Columns.Get(3).Width = 21.0!
        Me.FpS매출.Columns.Get(4).Width = 21.0!
        Me.FpS매출.Columns.Get(5).Width = 21.0!
        Me.FpS매출.Columns.Get(6).Width = 21.0!
        Me.FpS매출.Columns.Get(7).Width = 21.0!
        Me.FpS매출.Columns.Get(8).Width = 21.0!
        Me.FpS매출.Columns.Get(9).Width = 21.0!
        Me.FpS매출.Columns.Get(10).Width = 21.0!
        Me.FpS매출.Columns.Get(11).Width = 21.0!
        Me.FpS매출.Columns.Get(12).Width = 21.0!
        Me.FpS매출.Columns.Get(13).Width = 21.0!
        Me.FpS매출.Columns.Get(14).Width = 21.0!
        Me.FpS매출.Columns.Get(15).Width = 21.0!
        Me.FpS매출.Columns.Get(16).Width = 21.0!
        Me.FpS매출.Columns.Get(17).Width = 21.0!
        Me.FpS매출.Columns.Get(18).Width = 21.0!
        Me.FpS매출.Columns.Get(19).Width = 21.0!
        Me.FpS매출.Columns.Get(20).Width = 21.0!
        Me.FpS매출.Columns.Get(21).Width = 21.0!
        Me.FpS매출.Columns.Get(22).Width = 21.0!
        Me.FpS매출.Columns.Get(23).Width = 21.0!
        Me.FpS매출.Columns.Get(24).Width = 21.0!
        Me.FpS매출.Columns.Get(25).Width = 21.0!
        Me.FpS매출.Columns.Get(26).Width = 21.0!
        Me.FpS매출.Columns.Get(27).Width = 21.0!
        Me.FpS매출.Columns.Get(28).Width = 21.0!
        Me.FpS매출.Columns.Get(29).Width = 21.0!
        Me.FpS매출.Columns.Get(30).Width = 21.0!
        Me.FpS매출.Columns.Get(31).Width = 21.0!
        Me.FpS매출.FrozenRowCount = 1
        Me.FpS매출.MaximumIterations = 100
        Me.FpS매출.RowHeader.Columns.Default.Resizable = False
        Me.FpS매출.Rows.Default.Height = 18.0!
        Me.FpS매출.Rows.Get(0).Height = 20.0!
        Me.FpS매출.Rows.Get(1).Height = 20.0!
        Me.FpS매출.Rows.Get(2).Height = 20.0!
        Me.FpS매출.Rows.Get(3).Height = 33.0!
        Me.FpS매출.Rows.Get(4).Height = 30.0!
        Me.FpS매출.Rows.Get(5).Height = 30.0!
        Me.FpS매출.Rows.Get(10).Height = 16.0!
        Me.FpS매출.Rows.Get(13).Height = 20.0!
        Me.FpS매출.Rows.Get(14).Height = 20.0!
        Me.FpS매출.Rows.Get(15).Height = 20.0!
        Me.FpS매출.Rows.Get(16).Height = 20.0!
        Me.FpS매출.Rows.Get(18).Height = 20.0!
        Me.Fp매출.SetViewportTopRow(0, 1)
        Me.Fp매출.SetActiveViewport(-1, 0)
        '
        'rdtab종이계산서
        '
        Me.rdtab종이계산서.AutoSize = True
        Me.rdtab종이계산서.Location = New System.Drawing.Point(60, 4)
        Me.rdtab종이계산서.Name = "rdtab종이계산서"
        Me.rdtab종이계산서.Size = New System.Drawing.Size(83, 16)
        Me.rdtab종이계산서.TabIndex = 206
        Me.rdtab종이계산서.Text = "종이계산서"
        Me.rdtab종이계산서.UseVisualStyleBackColor = True
        '
        'rdtab전자계산서
        '
        Me.rdtab전자계산서.AutoSize = True
        Me.rdtab전자계산서.ForeColor = System.Drawing.Color.Blue
        Me.rdtab전자계산서.Location = New System.Drawing.Point(152, 4)
        Me.rdtab전자계산서.Name = "rdtab전자계산서"
        Me.rdtab전자계산서.Size = New System.Drawing.Size(81, 16)
        Me.rdtab전자계산서.TabIndex = 207
        Me.rdtab전자계산서.Text = "전자계산서"
        Me.rdtab전자계산서.UseVisualStyleBackColor = True
        '
        'rdtab전체
        '
        Me.rdtab전체.AutoSize = True
        Me.rdtab전체.Location = New System.Drawing.Point(4, 4)
        Me.rdtab전체.Name = "rdtab전체"
        Me.rdtab전체.Size = New System.Drawing.Size(47, 16)
        Me.rdtab전체.TabIndex = 205
        Me.rdtab전체.Text = "전체"
        Me.rdtab전체.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(943, 0)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 159
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt도움말, "사용 설명서")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'bt양식변경
        '
        Me.bt양식변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(864, 0)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(78, 24)
        Me.bt양식변경.TabIndex = 160
        Me.bt양식변경.Text = "양식변경"
        Me.bt양식변경.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt양식변경, "1. 양식을 변경할 경우 2. 기존저장된 양식을 되돌릴경우(양식을 항상 최신으로 유지할 수 있도록 함)")
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt사업자조회
        '
        Me.bt사업자조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt사업자조회.BackColor = System.Drawing.Color.Transparent
        Me.bt사업자조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사업자조회.Location = New System.Drawing.Point(784, 0)
        Me.bt사업자조회.Name = "bt사업자조회"
        Me.bt사업자조회.Size = New System.Drawing.Size(78, 24)
        Me.bt사업자조회.TabIndex = 213
        Me.bt사업자조회.Text = "사업자조회"
        Me.bt사업자조회.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt사업자조회, "사업자조회")
        Me.bt사업자조회.UseVisualStyleBackColor = False
        '
        'rdtab외부전자계산서
        '
        Me.rdtab외부전자계산서.AutoSize = True
        Me.rdtab외부전자계산서.ForeColor = System.Drawing.Color.Teal
        Me.rdtab외부전자계산서.Location = New System.Drawing.Point(441, 4)
        Me.rdtab외부전자계산서.Name = "rdtab외부전자계산서"
        Me.rdtab외부전자계산서.Size = New System.Drawing.Size(107, 16)
        Me.rdtab외부전자계산서.TabIndex = 208
        Me.rdtab외부전자계산서.Text = "외부전자계산서"
        Me.rdtab외부전자계산서.UseVisualStyleBackColor = True
        '
        'rdtab무효계산서
        '
        Me.rdtab무효계산서.AutoSize = True
        Me.rdtab무효계산서.ForeColor = System.Drawing.Color.Red
        Me.rdtab무효계산서.Location = New System.Drawing.Point(645, 4)
        Me.rdtab무효계산서.Name = "rdtab무효계산서"
        Me.rdtab무효계산서.Size = New System.Drawing.Size(83, 16)
        Me.rdtab무효계산서.TabIndex = 209
        Me.rdtab무효계산서.Text = "무효계산서"
        Me.rdtab무효계산서.UseVisualStyleBackColor = True
        '
        'rdtab전자미전송
        '
        Me.rdtab전자미전송.AutoSize = True
        Me.rdtab전자미전송.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rdtab전자미전송.Location = New System.Drawing.Point(244, 4)
        Me.rdtab전자미전송.Name = "rdtab전자미전송"
        Me.rdtab전자미전송.Size = New System.Drawing.Size(93, 16)
        Me.rdtab전자미전송.TabIndex = 210
        Me.rdtab전자미전송.Text = "전자미전송"
        Me.rdtab전자미전송.UseVisualStyleBackColor = True
        '
        'rdtab국세청제출
        '
        Me.rdtab국세청제출.AutoSize = True
        Me.rdtab국세청제출.ForeColor = System.Drawing.Color.Green
        Me.rdtab국세청제출.Location = New System.Drawing.Point(348, 4)
        Me.rdtab국세청제출.Name = "rdtab국세청제출"
        Me.rdtab국세청제출.Size = New System.Drawing.Size(83, 16)
        Me.rdtab국세청제출.TabIndex = 211
        Me.rdtab국세청제출.Text = "국세청제출"
        Me.rdtab국세청제출.UseVisualStyleBackColor = True
        '
        'rdtab수정계산서
        '
        Me.rdtab수정계산서.AutoSize = True
        Me.rdtab수정계산서.ForeColor = System.Drawing.Color.Tomato
        Me.rdtab수정계산서.Location = New System.Drawing.Point(556, 4)
        Me.rdtab수정계산서.Name = "rdtab수정계산서"
        Me.rdtab수정계산서.Size = New System.Drawing.Size(83, 16)
        Me.rdtab수정계산서.TabIndex = 212
        Me.rdtab수정계산서.Text = "수정계산서"
        Me.rdtab수정계산서.UseVisualStyleBackColor = True
        '
        'tm외부호출검색
        '
        Me.tm외부호출검색.Interval = 2000
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(105, 42)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 97
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(57, 42)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 96
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(209, 42)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 95
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(8, 42)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 94
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(258, 42)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 93
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(158, 42)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 92
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'XVAT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(970, 539)
        Me.Controls.Add(Me.bt사업자조회)
        Me.Controls.Add(Me.rdtab수정계산서)
        Me.Controls.Add(Me.rdtab국세청제출)
        Me.Controls.Add(Me.rdtab전자미전송)
        Me.Controls.Add(Me.rdtab무효계산서)
        Me.Controls.Add(Me.rdtab외부전자계산서)
        Me.Controls.Add(Me.rdtab전자계산서)
        Me.Controls.Add(Me.rdtab종이계산서)
        Me.Controls.Add(Me.rdtab전체)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(986, 507)
        Me.Name = "XVAT"
        Me.Text = "세금계산서"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.gb정렬검색.ResumeLayout(False)
        Me.gb정렬검색.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gb실거래내역검색.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Fp매출, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS매출, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
