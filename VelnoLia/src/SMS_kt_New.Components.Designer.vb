Partial Public Class SMS_kt_New
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '추가 또는 수정하려면 Windows Form 디자이너를 사용합니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_kt_New))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        TextCellType1 = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.tmxSMS메시지 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt안서비스도움말 = New System.Windows.Forms.Button
        Me.bt번호추가 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb수신처메모 = New System.Windows.Forms.TextBox
        Me.tb비고사항메모 = New System.Windows.Forms.TextBox
        Me.bt가변항목미리보기 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt열기 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.bt다시쓰기 = New System.Windows.Forms.Button
        Me.tb발신전화콜백 = New System.Windows.Forms.TextBox
        Me.bt1건미리보기 = New System.Windows.Forms.Button
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.tmF인증 = New System.Windows.Forms.Timer(Me.components)
        Me.gbCID = New System.Windows.Forms.GroupBox
        Me.bt로그인상태 = New System.Windows.Forms.Button
        Me.bt메뉴 = New System.Windows.Forms.Button
        Me.AxKTPCBizX1 = New AxKTPCBizLib.AxKTPCBizX
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.lstitem = New FarPoint.Win.Spread.SheetView
        Me.bt재로그인 = New System.Windows.Forms.Button
        Me.tb강제지역번호 = New System.Windows.Forms.TextBox
        Me.bt대량SMS = New System.Windows.Forms.Button
        Me.bt견적입력 = New System.Windows.Forms.Button
        Me.cb읽을날짜수 = New System.Windows.Forms.ComboBox
        Me.bt주문서입력 = New System.Windows.Forms.Button
        Me.bt발신자정보초기화 = New System.Windows.Forms.Button
        Me.bt거래표입력 = New System.Windows.Forms.Button
        Me.tb전화걸기2 = New System.Windows.Forms.TextBox
        Me.bt전화2 = New System.Windows.Forms.Button
        Me.tb전화걸기1 = New System.Windows.Forms.TextBox
        Me.bt전화1 = New System.Windows.Forms.Button
        Me.cb등록전화 = New System.Windows.Forms.ComboBox
        Me.bt전화선택 = New System.Windows.Forms.Button
        Me.lb지역번호 = New System.Windows.Forms.Label
        Me.tmCID읽기DB = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmd_ClearUserMsg = New System.Windows.Forms.Button
        Me.lb선택거래처 = New System.Windows.Forms.Label
        Me.tb거래처정보 = New System.Windows.Forms.TextBox
        Me.Fp최근거래 = New FarPoint.Win.Spread.FpSpread
        Me.Fp최근거래S = New FarPoint.Win.Spread.SheetView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Fp메시지 = New FarPoint.Win.Spread.FpSpread
        Me.Fp메시지S = New FarPoint.Win.Spread.SheetView
        Me.lb송신건수 = New System.Windows.Forms.Label
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.txtUserMsg = New System.Windows.Forms.TextBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm수정 = New System.Windows.Forms.MenuItem
        Me.ctm추가 = New System.Windows.Forms.MenuItem
        Me.ctm조회 = New System.Windows.Forms.MenuItem
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm매출입력 = New System.Windows.Forms.MenuItem
        Me.ctm주문입력 = New System.Windows.Forms.MenuItem
        Me.ctm예비용 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm메시지숨기기 = New System.Windows.Forms.MenuItem
        Me.ctm자동갱신 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm문자내역조회 = New System.Windows.Forms.MenuItem
        Me.ctm전체ID보기 = New System.Windows.Forms.MenuItem
        Me.ctm회선청약 = New System.Windows.Forms.MenuItem
        Me.ctm회원가입 = New System.Windows.Forms.MenuItem
        Me.ctm비밀번호찾기 = New System.Windows.Forms.MenuItem
        Me.ctm수신알림창 = New System.Windows.Forms.MenuItem
        Me.ctm내정보 = New System.Windows.Forms.MenuItem
        Me.ctm도움말 = New System.Windows.Forms.MenuItem
        Me.bt문자일괄발송 = New System.Windows.Forms.Button
        Me.tb휴대폰번호 = New System.Windows.Forms.TextBox
        Me.bt송신 = New System.Windows.Forms.Button
        Me.bt패스워드 = New System.Windows.Forms.Button
        Me.bt아이디 = New System.Windows.Forms.Button
        Me.ck80자초과복수전송 = New System.Windows.Forms.CheckBox
        Me.lb글자수 = New System.Windows.Forms.Label
        Me.tb전달내용 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Noti_CID = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tm외부호출 = New System.Windows.Forms.Timer(Me.components)
        Me.gbCID.SuspendLayout()
        CType(Me.AxKTPCBizX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmxSMS메시지
        '
        Me.tmxSMS메시지.Enabled = True
        Me.tmxSMS메시지.Interval = 250
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt안서비스도움말
        '
        Me.bt안서비스도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt안서비스도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt안서비스도움말.Image = CType(resources.GetObject("bt안서비스도움말.Image"), System.Drawing.Image)
        Me.bt안서비스도움말.Location = New System.Drawing.Point(622, 16)
        Me.bt안서비스도움말.Name = "bt안서비스도움말"
        Me.bt안서비스도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt안서비스도움말.TabIndex = 101
        Me.bt안서비스도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt안서비스도움말, "안 서비스 상세 설명")
        Me.bt안서비스도움말.UseVisualStyleBackColor = False
        '
        'bt번호추가
        '
        Me.bt번호추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt번호추가.Image = CType(resources.GetObject("bt번호추가.Image"), System.Drawing.Image)
        Me.bt번호추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt번호추가.Location = New System.Drawing.Point(608, 205)
        Me.bt번호추가.Name = "bt번호추가"
        Me.bt번호추가.Size = New System.Drawing.Size(80, 32)
        Me.bt번호추가.TabIndex = 7
        Me.bt번호추가.Text = "번호추가"
        Me.ToolTip1.SetToolTip(Me.bt번호추가, "현재 선택된 번호를 추가합니다.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "수신처명"
        Me.ToolTip1.SetToolTip(Me.Label4, "휴대폰번호와 함께 자동 검색됩니다.")
        '
        'tb수신처메모
        '
        Me.tb수신처메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb수신처메모.Location = New System.Drawing.Point(8, 21)
        Me.tb수신처메모.Name = "tb수신처메모"
        Me.tb수신처메모.Size = New System.Drawing.Size(94, 21)
        Me.tb수신처메모.TabIndex = 1
        Me.tb수신처메모.Text = "NONAME"
        Me.ToolTip1.SetToolTip(Me.tb수신처메모, "수신처를 기억하세요.(가나다 순)")
        '
        'tb비고사항메모
        '
        Me.tb비고사항메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고사항메모.Location = New System.Drawing.Point(121, 21)
        Me.tb비고사항메모.Name = "tb비고사항메모"
        Me.tb비고사항메모.Size = New System.Drawing.Size(95, 21)
        Me.tb비고사항메모.TabIndex = 2
        Me.tb비고사항메모.Text = "NONAME"
        Me.ToolTip1.SetToolTip(Me.tb비고사항메모, "기존 수신처명도 버리진 마세요.")
        '
        'bt가변항목미리보기
        '
        Me.bt가변항목미리보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt가변항목미리보기.Image = CType(resources.GetObject("bt가변항목미리보기.Image"), System.Drawing.Image)
        Me.bt가변항목미리보기.Location = New System.Drawing.Point(810, 205)
        Me.bt가변항목미리보기.Name = "bt가변항목미리보기"
        Me.bt가변항목미리보기.Size = New System.Drawing.Size(29, 32)
        Me.bt가변항목미리보기.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.bt가변항목미리보기, "가변항목 미리보기 - 변환된 문자를 한눈에 확인 할 수 있습니다.")
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.Location = New System.Drawing.Point(781, 205)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(29, 32)
        Me.bt저장.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.bt저장, "현재 문자메시지 파일을 S_msg 폴더에 저장합니다.(단축기 ,s)")
        '
        'bt열기
        '
        Me.bt열기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt열기.Image = CType(resources.GetObject("bt열기.Image"), System.Drawing.Image)
        Me.bt열기.Location = New System.Drawing.Point(752, 205)
        Me.bt열기.Name = "bt열기"
        Me.bt열기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt열기.Size = New System.Drawing.Size(29, 32)
        Me.bt열기.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.bt열기, "현재 보고있는 메시지에 파일을 엽니다.(단축기 ,o)")
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.Location = New System.Drawing.Point(723, 205)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(29, 32)
        Me.bt삭제.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.bt삭제, "문자메시지 파일을 삭제합니다.(단축기 , del)")
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.Location = New System.Drawing.Point(839, 205)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(29, 32)
        Me.bt상세설명.TabIndex = 99
        Me.bt상세설명.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt상세설명, "간략한 프로그램 설명 ① 만약 인증서 창이 1분이내로 안나오면[안 서비스 재로그인]버튼을 누르세요. ② 수신자번호,이름 ③ 송신버튼을누르면 전송후 SQL DB에 저장합니" & _
                "다.")
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.Location = New System.Drawing.Point(694, 205)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(29, 32)
        Me.bt검색.TabIndex = 100
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt검색, "우측에 나온 도움말에 해당하는 문자를 자동으로 찾아즙니다.")
        Me.bt검색.Visible = False
        '
        'bt다시쓰기
        '
        Me.bt다시쓰기.FlatAppearance.BorderSize = 0
        Me.bt다시쓰기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다시쓰기.Image = CType(resources.GetObject("bt다시쓰기.Image"), System.Drawing.Image)
        Me.bt다시쓰기.Location = New System.Drawing.Point(26, 180)
        Me.bt다시쓰기.Name = "bt다시쓰기"
        Me.bt다시쓰기.Size = New System.Drawing.Size(80, 27)
        Me.bt다시쓰기.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.bt다시쓰기, "아래쪽 내용을 클리어합니다.")
        '
        'tb발신전화콜백
        '
        Me.tb발신전화콜백.Location = New System.Drawing.Point(94, 269)
        Me.tb발신전화콜백.Name = "tb발신전화콜백"
        Me.tb발신전화콜백.ReadOnly = True
        Me.tb발신전화콜백.Size = New System.Drawing.Size(98, 21)
        Me.tb발신전화콜백.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.tb발신전화콜백, "콜백 번호활성화:문자수신자가 답장전화 할 번호, 비활성화:111로 보냄 ")
        '
        'bt1건미리보기
        '
        Me.bt1건미리보기.FlatAppearance.BorderSize = 0
        Me.bt1건미리보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1건미리보기.Image = CType(resources.GetObject("bt1건미리보기.Image"), System.Drawing.Image)
        Me.bt1건미리보기.Location = New System.Drawing.Point(105, 180)
        Me.bt1건미리보기.Name = "bt1건미리보기"
        Me.bt1건미리보기.Size = New System.Drawing.Size(82, 27)
        Me.bt1건미리보기.TabIndex = 124
        Me.ToolTip1.SetToolTip(Me.bt1건미리보기, "지금기록중인 주문번호를 미리보기합니다.")
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.Transparent
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt새로고침.Location = New System.Drawing.Point(595, 16)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(24, 24)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "새로고침")
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'tmF인증
        '
        Me.tmF인증.Enabled = True
        '
        'gbCID
        '
        Me.gbCID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCID.BackColor = System.Drawing.SystemColors.Control
        Me.gbCID.Controls.Add(Me.bt로그인상태)
        Me.gbCID.Controls.Add(Me.bt메뉴)
        Me.gbCID.Controls.Add(Me.AxKTPCBizX1)
        Me.gbCID.Controls.Add(Me.FpItem)
        Me.gbCID.Controls.Add(Me.bt재로그인)
        Me.gbCID.Controls.Add(Me.tb강제지역번호)
        Me.gbCID.Controls.Add(Me.bt대량SMS)
        Me.gbCID.Controls.Add(Me.bt새로고침)
        Me.gbCID.Controls.Add(Me.bt견적입력)
        Me.gbCID.Controls.Add(Me.cb읽을날짜수)
        Me.gbCID.Controls.Add(Me.bt주문서입력)
        Me.gbCID.Controls.Add(Me.bt발신자정보초기화)
        Me.gbCID.Controls.Add(Me.bt거래표입력)
        Me.gbCID.Controls.Add(Me.tb전화걸기2)
        Me.gbCID.Controls.Add(Me.bt전화2)
        Me.gbCID.Controls.Add(Me.bt안서비스도움말)
        Me.gbCID.Controls.Add(Me.tb전화걸기1)
        Me.gbCID.Controls.Add(Me.bt전화1)
        Me.gbCID.Controls.Add(Me.cb등록전화)
        Me.gbCID.Controls.Add(Me.bt전화선택)
        Me.gbCID.Controls.Add(Me.lb지역번호)
        Me.gbCID.Location = New System.Drawing.Point(230, 4)
        Me.gbCID.Name = "gbCID"
        Me.gbCID.Size = New System.Drawing.Size(654, 360)
        Me.gbCID.TabIndex = 101
        Me.gbCID.TabStop = False
        Me.gbCID.Text = "(안) 데이콤CID"
        '
        'bt로그인상태
        '
        Me.bt로그인상태.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt로그인상태.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt로그인상태.Location = New System.Drawing.Point(392, 40)
        Me.bt로그인상태.Name = "bt로그인상태"
        Me.bt로그인상태.Size = New System.Drawing.Size(201, 23)
        Me.bt로그인상태.TabIndex = 168
        Me.bt로그인상태.Text = "▣ (안) 데이콤 로그인"
        '
        'bt메뉴
        '
        Me.bt메뉴.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt메뉴.Location = New System.Drawing.Point(595, 40)
        Me.bt메뉴.Name = "bt메뉴"
        Me.bt메뉴.Size = New System.Drawing.Size(51, 23)
        Me.bt메뉴.TabIndex = 112
        Me.bt메뉴.Text = "전체▼"
        '
        'AxKTPCBizX1
        '
        Me.AxKTPCBizX1.Enabled = True
        Me.AxKTPCBizX1.Location = New System.Drawing.Point(8, 94)
        Me.AxKTPCBizX1.Name = "AxKTPCBizX1"
        Me.AxKTPCBizX1.OcxState = CType(resources.GetObject("AxKTPCBizX1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxKTPCBizX1.Size = New System.Drawing.Size(192, 192)
        Me.AxKTPCBizX1.TabIndex = 133
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "DemoSpread, Sheet1, Row 0, Column 0, 01012345678"
        Me.FpItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpItem.BackColor = System.Drawing.SystemColors.Control
        Me.FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpItem.Location = New System.Drawing.Point(8, 64)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstitem})
        Me.FpItem.Size = New System.Drawing.Size(638, 288)
        Me.FpItem.TabIndex = 100
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'lstitem
        '
        Me.lstitem.Reset()
        Me.lstitem.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstitem.ColumnCount = 8
        Me.lstitem.RowCount = 0
        Me.lstitem.AutoUpdateNotes = True
        Me.lstitem.ColumnHeader.Cells.Get(0, 0).Value = "번 호"
        Me.lstitem.ColumnHeader.Cells.Get(0, 1).Value = "이 름"
        Me.lstitem.ColumnHeader.Cells.Get(0, 2).Value = "메 모"
        Me.lstitem.ColumnHeader.Cells.Get(0, 3).Value = "생 일"
        Me.lstitem.ColumnHeader.Cells.Get(0, 4).Value = "수신동의"
        Me.lstitem.ColumnHeader.Cells.Get(0, 5).Value = "최근전송시간"
        Me.lstitem.ColumnHeader.Cells.Get(0, 6).Value = "최근SMS내용"
        Me.lstitem.ColumnHeader.Cells.Get(0, 7).Value = "누적횟수"
        Me.lstitem.Columns.Get(0).Label = "번 호"
        Me.lstitem.Columns.Get(0).Width = 111.0!
        Me.lstitem.Columns.Get(1).Label = "이 름"
        Me.lstitem.Columns.Get(1).Width = 89.0!
        Me.lstitem.Columns.Get(2).Label = "메 모"
        Me.lstitem.Columns.Get(2).Width = 86.0!
        Me.lstitem.Columns.Get(3).Label = "생 일"
        Me.lstitem.Columns.Get(3).Width = 108.0!
        Me.lstitem.Columns.Get(4).Label = "수신동의"
        Me.lstitem.Columns.Get(4).Width = 2.0!
        Me.lstitem.Columns.Get(5).Label = "최근전송시간"
        Me.lstitem.Columns.Get(5).Width = 130.0!
        Me.lstitem.Columns.Get(6).Label = "최근SMS내용"
        Me.lstitem.Columns.Get(6).Width = 161.0!
        Me.lstitem.RowHeader.Columns.Default.Resizable = False
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt재로그인
        '
        Me.bt재로그인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt재로그인.Location = New System.Drawing.Point(532, 17)
        Me.bt재로그인.Name = "bt재로그인"
        Me.bt재로그인.Size = New System.Drawing.Size(61, 23)
        Me.bt재로그인.TabIndex = 109
        Me.bt재로그인.Text = "재 로그인"
        '
        'tb강제지역번호
        '
        Me.tb강제지역번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb강제지역번호.Location = New System.Drawing.Point(501, 18)
        Me.tb강제지역번호.Name = "tb강제지역번호"
        Me.tb강제지역번호.Size = New System.Drawing.Size(28, 21)
        Me.tb강제지역번호.TabIndex = 165
        '
        'bt대량SMS
        '
        Me.bt대량SMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt대량SMS.Location = New System.Drawing.Point(459, 16)
        Me.bt대량SMS.Name = "bt대량SMS"
        Me.bt대량SMS.Size = New System.Drawing.Size(79, 23)
        Me.bt대량SMS.TabIndex = 167
        Me.bt대량SMS.Text = "대량 SMS"
        '
        'bt견적입력
        '
        Me.bt견적입력.Location = New System.Drawing.Point(392, 16)
        Me.bt견적입력.Name = "bt견적입력"
        Me.bt견적입력.Size = New System.Drawing.Size(61, 23)
        Me.bt견적입력.TabIndex = 118
        Me.bt견적입력.Text = "견적입력"
        '
        'cb읽을날짜수
        '
        Me.cb읽을날짜수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb읽을날짜수.Location = New System.Drawing.Point(94, 40)
        Me.cb읽을날짜수.Name = "cb읽을날짜수"
        Me.cb읽을날짜수.Size = New System.Drawing.Size(78, 20)
        Me.cb읽을날짜수.TabIndex = 117
        Me.cb읽을날짜수.TabStop = False
        '
        'bt주문서입력
        '
        Me.bt주문서입력.Location = New System.Drawing.Point(329, 40)
        Me.bt주문서입력.Name = "bt주문서입력"
        Me.bt주문서입력.Size = New System.Drawing.Size(61, 23)
        Me.bt주문서입력.TabIndex = 108
        Me.bt주문서입력.Text = "주문서입력"
        '
        'bt발신자정보초기화
        '
        Me.bt발신자정보초기화.Location = New System.Drawing.Point(8, 40)
        Me.bt발신자정보초기화.Name = "bt발신자정보초기화"
        Me.bt발신자정보초기화.Size = New System.Drawing.Size(82, 23)
        Me.bt발신자정보초기화.TabIndex = 106
        Me.bt발신자정보초기화.Text = "발신자 정보초기화"
        '
        'bt거래표입력
        '
        Me.bt거래표입력.Location = New System.Drawing.Point(329, 16)
        Me.bt거래표입력.Name = "bt거래표입력"
        Me.bt거래표입력.Size = New System.Drawing.Size(61, 23)
        Me.bt거래표입력.TabIndex = 104
        Me.bt거래표입력.Text = "거래표입력"
        '
        'tb전화걸기2
        '
        Me.tb전화걸기2.Location = New System.Drawing.Point(238, 40)
        Me.tb전화걸기2.Name = "tb전화걸기2"
        Me.tb전화걸기2.Size = New System.Drawing.Size(88, 21)
        Me.tb전화걸기2.TabIndex = 103
        '
        'bt전화2
        '
        Me.bt전화2.Location = New System.Drawing.Point(175, 40)
        Me.bt전화2.Name = "bt전화2"
        Me.bt전화2.Size = New System.Drawing.Size(61, 23)
        Me.bt전화2.TabIndex = 102
        Me.bt전화2.Text = "전화걸기2"
        '
        'tb전화걸기1
        '
        Me.tb전화걸기1.Location = New System.Drawing.Point(238, 16)
        Me.tb전화걸기1.Name = "tb전화걸기1"
        Me.tb전화걸기1.Size = New System.Drawing.Size(88, 21)
        Me.tb전화걸기1.TabIndex = 95
        '
        'bt전화1
        '
        Me.bt전화1.Location = New System.Drawing.Point(175, 16)
        Me.bt전화1.Name = "bt전화1"
        Me.bt전화1.Size = New System.Drawing.Size(61, 23)
        Me.bt전화1.TabIndex = 94
        Me.bt전화1.Text = "전화걸기1"
        '
        'cb등록전화
        '
        Me.cb등록전화.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb등록전화.Location = New System.Drawing.Point(54, 16)
        Me.cb등록전화.Name = "cb등록전화"
        Me.cb등록전화.Size = New System.Drawing.Size(118, 20)
        Me.cb등록전화.TabIndex = 93
        Me.cb등록전화.TabStop = False
        '
        'bt전화선택
        '
        Me.bt전화선택.Location = New System.Drawing.Point(8, 16)
        Me.bt전화선택.Name = "bt전화선택"
        Me.bt전화선택.Size = New System.Drawing.Size(42, 23)
        Me.bt전화선택.TabIndex = 92
        Me.bt전화선택.Text = "선택"
        '
        'lb지역번호
        '
        Me.lb지역번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb지역번호.AutoSize = True
        Me.lb지역번호.Location = New System.Drawing.Point(445, 22)
        Me.lb지역번호.Name = "lb지역번호"
        Me.lb지역번호.Size = New System.Drawing.Size(53, 12)
        Me.lb지역번호.TabIndex = 166
        Me.lb지역번호.Text = "지역번호"
        '
        'tmCID읽기DB
        '
        Me.tmCID읽기DB.Enabled = True
        Me.tmCID읽기DB.Interval = 2000
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 352)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(880, 266)
        Me.TabControl1.TabIndex = 109
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cmd_ClearUserMsg)
        Me.TabPage1.Controls.Add(Me.lb선택거래처)
        Me.TabPage1.Controls.Add(Me.tb거래처정보)
        Me.TabPage1.Controls.Add(Me.Fp최근거래)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(872, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "거래처정보"
        '
        'cmd_ClearUserMsg
        '
        Me.cmd_ClearUserMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ClearUserMsg.BackColor = System.Drawing.Color.Cyan
        Me.cmd_ClearUserMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ClearUserMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ClearUserMsg.Location = New System.Drawing.Point(798, 205)
        Me.cmd_ClearUserMsg.Name = "cmd_ClearUserMsg"
        Me.cmd_ClearUserMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ClearUserMsg.Size = New System.Drawing.Size(81, 41)
        Me.cmd_ClearUserMsg.TabIndex = 113
        Me.cmd_ClearUserMsg.Text = "깨끗한 형식"
        Me.cmd_ClearUserMsg.UseVisualStyleBackColor = False
        '
        'lb선택거래처
        '
        Me.lb선택거래처.AutoSize = True
        Me.lb선택거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택거래처.Location = New System.Drawing.Point(12, 16)
        Me.lb선택거래처.Name = "lb선택거래처"
        Me.lb선택거래처.Size = New System.Drawing.Size(15, 13)
        Me.lb선택거래처.TabIndex = 111
        Me.lb선택거래처.Text = "▣"
        '
        'tb거래처정보
        '
        Me.tb거래처정보.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처정보.Location = New System.Drawing.Point(8, 44)
        Me.tb거래처정보.Multiline = True
        Me.tb거래처정보.Name = "tb거래처정보"
        Me.tb거래처정보.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tb거래처정보.Size = New System.Drawing.Size(264, 190)
        Me.tb거래처정보.TabIndex = 104
        '
        'Fp최근거래
        '
        Me.Fp최근거래.AccessibleDescription = "DemoSpread, Sheet1, Row 0, Column 0, 01012345678"
        Me.Fp최근거래.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp최근거래.Location = New System.Drawing.Point(276, 4)
        Me.Fp최근거래.Name = "Fp최근거래"
        Me.Fp최근거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp최근거래S})
        Me.Fp최근거래.Size = New System.Drawing.Size(592, 231)
        Me.Fp최근거래.TabIndex = 105
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp최근거래.TextTipAppearance = TipAppearance2
        '
        'Fp최근거래S
        '
        Me.Fp최근거래S.Reset()
        Me.Fp최근거래S.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp최근거래S.RowCount = 0
        Me.Fp최근거래S.AutoUpdateNotes = True
        Me.Fp최근거래S.RowHeader.Columns.Default.Resizable = False
        Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.tb수신처메모)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.tb비고사항메모)
        Me.TabPage2.Controls.Add(Me.Fp메시지)
        Me.TabPage2.Controls.Add(Me.bt번호추가)
        Me.TabPage2.Controls.Add(Me.lb송신건수)
        Me.TabPage2.Controls.Add(Me.bt가변항목미리보기)
        Me.TabPage2.Controls.Add(Me.bt저장)
        Me.TabPage2.Controls.Add(Me.bt열기)
        Me.TabPage2.Controls.Add(Me.bt삭제)
        Me.TabPage2.Controls.Add(Me.bt상세설명)
        Me.TabPage2.Controls.Add(Me.bt검색)
        Me.TabPage2.Controls.Add(Me.fp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(872, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "문자기록"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(121, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 12)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "비고 및 메모"
        '
        'Fp메시지
        '
        Me.Fp메시지.AccessibleDescription = "Sheet1, Row 0, Column 0, 제목:"
        Me.Fp메시지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp메시지.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp메시지.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp메시지.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp메시지.Location = New System.Drawing.Point(8, 48)
        Me.Fp메시지.Name = "Fp메시지"
        Me.Fp메시지.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp메시지.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp메시지S})
        Me.Fp메시지.Size = New System.Drawing.Size(286, 189)
        Me.Fp메시지.TabIndex = 80
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp메시지.TextTipAppearance = TipAppearance3
        Me.Fp메시지.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp메시지S
        '
        Me.Fp메시지S.Reset()
        Me.Fp메시지S.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp메시지S.ColumnCount = 5
        Me.Fp메시지S.RowCount = 99
        Me.Fp메시지S.AutoUpdateNotes = True
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.Fp메시지S.DefaultStyle.CellType = TextCellType1
        Me.Fp메시지S.DefaultStyle.Locked = False
        Me.Fp메시지S.DefaultStyle.Parent = "NormalDataReadOnly"
        Me.Fp메시지S.RowHeader.Columns.Default.Resizable = False
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb송신건수
        '
        Me.lb송신건수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb송신건수.AutoSize = True
        Me.lb송신건수.Location = New System.Drawing.Point(519, 215)
        Me.lb송신건수.Name = "lb송신건수"
        Me.lb송신건수.Size = New System.Drawing.Size(29, 12)
        Me.lb송신건수.TabIndex = 45
        Me.lb송신건수.Text = "건수"
        '
        'fp
        '
        Me.fp.AccessibleDescription = "Sheet1, Row 0, Column 0, 제목:"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(300, 3)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(567, 200)
        Me.fp.TabIndex = 38
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance4
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtUserMsg
        '
        Me.txtUserMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUserMsg.Location = New System.Drawing.Point(-1, 514)
        Me.txtUserMsg.Multiline = True
        Me.txtUserMsg.Name = "txtUserMsg"
        Me.txtUserMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUserMsg.Size = New System.Drawing.Size(801, 99)
        Me.txtUserMsg.TabIndex = 112
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm수정, Me.ctm추가, Me.ctm조회, Me.ctm거래처원장, Me.MenuItem1, Me.ctm매출입력, Me.ctm주문입력, Me.ctm예비용, Me.MenuItem2, Me.ctm메시지숨기기, Me.ctm자동갱신, Me.MenuItem3, Me.ctm문자내역조회, Me.ctm전체ID보기, Me.ctm회선청약, Me.ctm회원가입, Me.ctm비밀번호찾기, Me.ctm수신알림창, Me.ctm내정보, Me.ctm도움말})
        '
        'ctm수정
        '
        Me.ctm수정.Index = 0
        Me.ctm수정.Text = "☞▤ 수정 및 확인"
        '
        'ctm추가
        '
        Me.ctm추가.Index = 1
        Me.ctm추가.Text = "☞▩ 추가 및 매출"
        '
        'ctm조회
        '
        Me.ctm조회.Index = 2
        Me.ctm조회.Text = "▤처리현황"
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 3
        Me.ctm거래처원장.Text = "▤거래처원장"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "• 주문내역"
        '
        'ctm매출입력
        '
        Me.ctm매출입력.Index = 5
        Me.ctm매출입력.Text = "▩매출입력"
        '
        'ctm주문입력
        '
        Me.ctm주문입력.Index = 6
        Me.ctm주문입력.Text = "▩주문입력"
        '
        'ctm예비용
        '
        Me.ctm예비용.Index = 7
        Me.ctm예비용.Text = "▩예비용"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "• 자동갱신"
        '
        'ctm메시지숨기기
        '
        Me.ctm메시지숨기기.Index = 9
        Me.ctm메시지숨기기.Text = "메시지숨기기"
        '
        'ctm자동갱신
        '
        Me.ctm자동갱신.Index = 10
        Me.ctm자동갱신.Text = "자동갱신 끄기"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 11
        Me.MenuItem3.Text = "• 부가메뉴"
        '
        'ctm문자내역조회
        '
        Me.ctm문자내역조회.Index = 12
        Me.ctm문자내역조회.Text = "문자내역조회"
        '
        'ctm전체ID보기
        '
        Me.ctm전체ID보기.Index = 13
        Me.ctm전체ID보기.Text = "☜전체보기"
        '
        'ctm회선청약
        '
        Me.ctm회선청약.Index = 14
        Me.ctm회선청약.Text = "인터넷회선청약센터"
        '
        'ctm회원가입
        '
        Me.ctm회원가입.Index = 15
        Me.ctm회원가입.Text = "회원가입"
        Me.ctm회원가입.Visible = False
        '
        'ctm비밀번호찾기
        '
        Me.ctm비밀번호찾기.Index = 16
        Me.ctm비밀번호찾기.Text = "비밀번호 찾기"
        '
        'ctm수신알림창
        '
        Me.ctm수신알림창.Index = 17
        Me.ctm수신알림창.Text = "선금지불된수신자층"
        '
        'ctm내정보
        '
        Me.ctm내정보.Index = 18
        Me.ctm내정보.Text = "우리회사 소식지"
        '
        'ctm도움말
        '
        Me.ctm도움말.Index = 19
        Me.ctm도움말.Text = "도움을 주시나요?"
        '
        'bt문자일괄발송
        '
        Me.bt문자일괄발송.BackColor = System.Drawing.Color.Black
        Me.bt문자일괄발송.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt문자일괄발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt문자일괄발송.ForeColor = System.Drawing.Color.Yellow
        Me.bt문자일괄발송.Location = New System.Drawing.Point(112, 300)
        Me.bt문자일괄발송.Name = "bt문자일괄발송"
        Me.bt문자일괄발송.Size = New System.Drawing.Size(80, 32)
        Me.bt문자일괄발송.TabIndex = 129
        Me.bt문자일괄발송.Text = "vs일괄발송"
        Me.bt문자일괄발송.UseVisualStyleBackColor = False
        '
        'tb휴대폰번호
        '
        Me.tb휴대폰번호.Location = New System.Drawing.Point(94, 238)
        Me.tb휴대폰번호.Name = "tb휴대폰번호"
        Me.tb휴대폰번호.Size = New System.Drawing.Size(98, 21)
        Me.tb휴대폰번호.TabIndex = 121
        Me.tb휴대폰번호.Text = "01012345678"
        '
        'bt송신
        '
        Me.bt송신.BackColor = System.Drawing.Color.Black
        Me.bt송신.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt송신.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt송신.ForeColor = System.Drawing.Color.Yellow
        Me.bt송신.Location = New System.Drawing.Point(24, 300)
        Me.bt송신.Name = "bt송신"
        Me.bt송신.Size = New System.Drawing.Size(80, 32)
        Me.bt송신.TabIndex = 128
        Me.bt송신.Text = "开送信"
        Me.bt송신.UseVisualStyleBackColor = False
        '
        'bt패스워드
        '
        Me.bt패스워드.BackColor = System.Drawing.Color.Black
        Me.bt패스워드.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드.Location = New System.Drawing.Point(24, 267)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(64, 23)
        Me.bt패스워드.TabIndex = 131
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = "Password"
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.BackColor = System.Drawing.Color.Black
        Me.bt아이디.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt아이디.Location = New System.Drawing.Point(24, 238)
        Me.bt아이디.Name = "bt아이디"
        Me.bt아이디.Size = New System.Drawing.Size(64, 23)
        Me.bt아이디.TabIndex = 130
        Me.bt아이디.TabStop = False
        Me.bt아이디.Text = "ID"
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'ck80자초과복수전송
        '
        Me.ck80자초과복수전송.BackColor = System.Drawing.Color.Black
        Me.ck80자초과복수전송.ForeColor = System.Drawing.Color.Red
        Me.ck80자초과복수전송.Location = New System.Drawing.Point(76, 217)
        Me.ck80자초과복수전송.Name = "ck80자초과복수전송"
        Me.ck80자초과복수전송.Size = New System.Drawing.Size(120, 15)
        Me.ck80자초과복수전송.TabIndex = 126
        Me.ck80자초과복수전송.Text = "80자초과(복수전송)"
        Me.ck80자초과복수전송.UseVisualStyleBackColor = False
        '
        'lb글자수
        '
        Me.lb글자수.BackColor = System.Drawing.Color.White
        Me.lb글자수.Location = New System.Drawing.Point(84, 52)
        Me.lb글자수.Name = "lb글자수"
        Me.lb글자수.Size = New System.Drawing.Size(64, 14)
        Me.lb글자수.TabIndex = 125
        Me.lb글자수.Text = "00/00 Byte"
        Me.lb글자수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb전달내용
        '
        Me.tb전달내용.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb전달내용.Location = New System.Drawing.Point(30, 71)
        Me.tb전달내용.Multiline = True
        Me.tb전달내용.Name = "tb전달내용"
        Me.tb전달내용.Size = New System.Drawing.Size(156, 98)
        Me.tb전달내용.TabIndex = 122
        Me.tb전달내용.Text = "SMS"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(208, 349)
        Me.PictureBox1.TabIndex = 127
        Me.PictureBox1.TabStop = False
        '
        'Noti_CID
        '
        Me.Noti_CID.Icon = CType(resources.GetObject("Noti_CID.Icon"), System.Drawing.Icon)
        Me.Noti_CID.Text = "CID-DC데이콤"
        '
        'tm외부호출
        '
        Me.tm외부호출.Enabled = True
        Me.tm외부호출.Interval = 250
        '
        'SMS_kt_New
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(891, 619)
        Me.Controls.Add(Me.bt다시쓰기)
        Me.Controls.Add(Me.bt문자일괄발송)
        Me.Controls.Add(Me.tb휴대폰번호)
        Me.Controls.Add(Me.tb발신전화콜백)
        Me.Controls.Add(Me.bt1건미리보기)
        Me.Controls.Add(Me.bt송신)
        Me.Controls.Add(Me.bt패스워드)
        Me.Controls.Add(Me.bt아이디)
        Me.Controls.Add(Me.ck80자초과복수전송)
        Me.Controls.Add(Me.lb글자수)
        Me.Controls.Add(Me.tb전달내용)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gbCID)
        Me.Controls.Add(Me.txtUserMsg)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(904, 512)
        Me.Name = "SMS_kt_New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "~ Entering..."
        Me.gbCID.ResumeLayout(False)
        Me.gbCID.PerformLayout()
        CType(Me.AxKTPCBizX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
