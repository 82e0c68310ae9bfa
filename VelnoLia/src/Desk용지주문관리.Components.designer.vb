Partial Public Class Desk용지주문관리
    Inherits System.Windows.Forms.Form

	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk용지주문관리))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt저장보내기 = New System.Windows.Forms.Button
        Me.gb입력 = New System.Windows.Forms.GroupBox
        Me.lb질문일자 = New System.Windows.Forms.Label
        Me.bt입금선택 = New System.Windows.Forms.Button
        Me.ctFAQ = New System.Windows.Forms.ContextMenu
        Me.ctm계좌조회 = New System.Windows.Forms.MenuItem
        Me.ctm입금검색 = New System.Windows.Forms.MenuItem
        Me.ctm입금취소 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm제외보기 = New System.Windows.Forms.MenuItem
        Me.ctm맞춤제작보기 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm새로고침후수동갱신 = New System.Windows.Forms.MenuItem
        Me.ctm단문FAQ = New System.Windows.Forms.MenuItem
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
        Me.ctm거래처지정해제 = New System.Windows.Forms.MenuItem
        Me.ctm상호검색 = New System.Windows.Forms.MenuItem
        Me.ctm상호수정 = New System.Windows.Forms.MenuItem
        Me.ctm용지주문서인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm팩스상호등록 = New System.Windows.Forms.MenuItem
        Me.Fp계좌조회 = New FarPoint.Win.Spread.FpSpread
        Me.Fp계좌조회S = New FarPoint.Win.Spread.SheetView
        Me.bt매출전표 = New System.Windows.Forms.Button
        Me.bt전자계산서 = New System.Windows.Forms.Button
        Me.tb메일 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.bt휴대폰 = New System.Windows.Forms.Button
        Me.bt메일 = New System.Windows.Forms.Button
        Me.imgDN = New System.Windows.Forms.Button
        Me.imgUP = New System.Windows.Forms.Button
        Me.tb질문업체정보 = New System.Windows.Forms.TextBox
        Me.tb질문업체 = New System.Windows.Forms.TextBox
        Me.bt용지승인 = New System.Windows.Forms.Button
        Me.cb자주사용 = New System.Windows.Forms.ComboBox
        Me.fpAI = New FarPoint.Win.Spread.FpSpread
        Me.fpAIS = New FarPoint.Win.Spread.SheetView
        Me.tb답변자 = New System.Windows.Forms.TextBox
        Me.tb답변 = New System.Windows.Forms.TextBox
        Me.bt더미 = New System.Windows.Forms.Button
        Me.tb질문 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt전일 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt수정답하기 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt추가답하기 = New System.Windows.Forms.Button
        Me.bt새로고침 = New System.Windows.Forms.Button
        Me.ck자동갱신 = New System.Windows.Forms.CheckBox
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.bt서비스등록 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt검색 = New System.Windows.Forms.Button
        Me.bt이지팩스 = New System.Windows.Forms.Button
        Me.i평가아이콘 = New System.Windows.Forms.ImageList(Me.components)
        Me.bt입금확인 = New System.Windows.Forms.Button
        Me.tm1Sec = New System.Windows.Forms.Timer(Me.components)
        Me.bt기타메뉴 = New System.Windows.Forms.Button
        Me.bt거래처수정 = New System.Windows.Forms.Button
        Me.bt택배관리 = New System.Windows.Forms.Button
        Me.bt가상주문 = New System.Windows.Forms.Button
        Me.tm1000ms컨트롤 = New System.Windows.Forms.Timer(Me.components)
        Me.bt맞춤제작 = New System.Windows.Forms.Button
        Me.bt검색지우기 = New System.Windows.Forms.Button
        Me.gb입력.SuspendLayout()
        CType(Me.Fp계좌조회, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp계좌조회S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpAI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpAIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt저장보내기
        '
        Me.bt저장보내기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장보내기.ForeColor = System.Drawing.Color.Red
        Me.bt저장보내기.Image = CType(resources.GetObject("bt저장보내기.Image"), System.Drawing.Image)
        Me.bt저장보내기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장보내기.Location = New System.Drawing.Point(1148, 397)
        Me.bt저장보내기.Name = "bt저장보내기"
        Me.bt저장보내기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장보내기.Size = New System.Drawing.Size(80, 32)
        Me.bt저장보내기.TabIndex = 95
        Me.bt저장보내기.Text = "저장보내기"
        '
        'gb입력
        '
        Me.gb입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb입력.Controls.Add(Me.lb질문일자)
        Me.gb입력.Controls.Add(Me.bt입금선택)
        Me.gb입력.Controls.Add(Me.Fp계좌조회)
        Me.gb입력.Controls.Add(Me.bt매출전표)
        Me.gb입력.Controls.Add(Me.bt전자계산서)
        Me.gb입력.Controls.Add(Me.tb메일)
        Me.gb입력.Controls.Add(Me.tb휴대폰)
        Me.gb입력.Controls.Add(Me.bt휴대폰)
        Me.gb입력.Controls.Add(Me.bt메일)
        Me.gb입력.Controls.Add(Me.imgDN)
        Me.gb입력.Controls.Add(Me.imgUP)
        Me.gb입력.Controls.Add(Me.tb질문업체정보)
        Me.gb입력.Controls.Add(Me.tb질문업체)
        Me.gb입력.Controls.Add(Me.bt용지승인)
        Me.gb입력.Controls.Add(Me.cb자주사용)
        Me.gb입력.Controls.Add(Me.fpAI)
        Me.gb입력.Controls.Add(Me.tb답변자)
        Me.gb입력.Controls.Add(Me.tb답변)
        Me.gb입력.Controls.Add(Me.bt더미)
        Me.gb입력.Controls.Add(Me.tb질문)
        Me.gb입력.Controls.Add(Me.Label3)
        Me.gb입력.Controls.Add(Me.Label1)
        Me.gb입력.Controls.Add(Me.Label2)
        Me.gb입력.ForeColor = System.Drawing.Color.Black
        Me.gb입력.Location = New System.Drawing.Point(5, 227)
        Me.gb입력.Name = "gb입력"
        Me.gb입력.Size = New System.Drawing.Size(1137, 320)
        Me.gb입력.TabIndex = 89
        Me.gb입력.TabStop = False
        Me.gb입력.Text = "기 존 입력"
        '
        'lb질문일자
        '
        Me.lb질문일자.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb질문일자.AutoSize = True
        Me.lb질문일자.Location = New System.Drawing.Point(10, 19)
        Me.lb질문일자.Name = "lb질문일자"
        Me.lb질문일자.Size = New System.Drawing.Size(53, 12)
        Me.lb질문일자.TabIndex = 187
        Me.lb질문일자.Text = "lb질문일자"
        Me.lb질문일자.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt입금선택
        '
        Me.bt입금선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt입금선택.ContextMenu = Me.ctFAQ
        Me.bt입금선택.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입금선택.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt입금선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금선택.Location = New System.Drawing.Point(554, 284)
        Me.bt입금선택.Name = "bt입금선택"
        Me.bt입금선택.Size = New System.Drawing.Size(66, 32)
        Me.bt입금선택.TabIndex = 191
        Me.bt입금선택.Text = "입금선택"
        '
        'ctFAQ
        '
        Me.ctFAQ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm계좌조회, Me.ctm입금검색, Me.ctm입금취소, Me.MenuItem1, Me.ctm제외보기, Me.ctm맞춤제작보기, Me.MenuItem2, Me.ctm새로고침후수동갱신, Me.ctm단문FAQ, Me.ctm삭제, Me.ctm거래처지정해제, Me.ctm상호검색, Me.ctm상호수정, Me.ctm용지주문서인쇄, Me.ctm팩스상호등록})
        '
        'ctm계좌조회
        '
        Me.ctm계좌조회.Index = 0
        Me.ctm계좌조회.Text = "계좌 생성"
        '
        'ctm입금검색
        '
        Me.ctm입금검색.Index = 1
        Me.ctm입금검색.Text = "계좌 검색"
        '
        'ctm입금취소
        '
        Me.ctm입금취소.Index = 2
        Me.ctm입금취소.Text = "계좌 취소"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "1.달력에서 날자검색"
        '
        'ctm제외보기
        '
        Me.ctm제외보기.Index = 4
        Me.ctm제외보기.Text = "중단한자 제외"
        '
        'ctm맞춤제작보기
        '
        Me.ctm맞춤제작보기.Index = 5
        Me.ctm맞춤제작보기.Text = "맞춤제작만 보기"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "========================"
        '
        'ctm새로고침후수동갱신
        '
        Me.ctm새로고침후수동갱신.Index = 7
        Me.ctm새로고침후수동갱신.Text = "최신읽기후 수동 잡기"
        '
        'ctm단문FAQ
        '
        Me.ctm단문FAQ.Index = 8
        Me.ctm단문FAQ.Text = "FAQ 저장 다른게시판"
        Me.ctm단문FAQ.Visible = False
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 9
        Me.ctm삭제.Text = "FAQ 삭제 "
        '
        'ctm거래처지정해제
        '
        Me.ctm거래처지정해제.Index = 10
        Me.ctm거래처지정해제.Text = "거래처지정해제"
        '
        'ctm상호검색
        '
        Me.ctm상호검색.Index = 11
        Me.ctm상호검색.Text = "상호로 거래처검색"
        '
        'ctm상호수정
        '
        Me.ctm상호수정.Index = 12
        Me.ctm상호수정.Text = "원본상호를 수정업체상호로"
        '
        'ctm용지주문서인쇄
        '
        Me.ctm용지주문서인쇄.Index = 13
        Me.ctm용지주문서인쇄.Text = "용지 주문서 프린트"
        '
        'ctm팩스상호등록
        '
        Me.ctm팩스상호등록.Index = 14
        Me.ctm팩스상호등록.Text = "팩스번호를 이 상호로 등록"
        '
        'Fp계좌조회
        '
        Me.Fp계좌조회.AccessibleDescription = "Fp입금조회, Sheet1, Row 0, Column 0, "
        Me.Fp계좌조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp계좌조회.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp계좌조회.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp계좌조회.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp계좌조회.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp계좌조회.Location = New System.Drawing.Point(230, 181)
        Me.Fp계좌조회.Name = "Fp계좌조회"
        Me.Fp계좌조회.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp계좌조회.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp계좌조회S})
        Me.Fp계좌조회.Size = New System.Drawing.Size(318, 135)
        Me.Fp계좌조회.TabIndex = 190
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp계좌조회.TextTipAppearance = TipAppearance1
        '
        'Fp계좌조회S
        '
        Me.Fp계좌조회S.Reset()
        Me.Fp계좌조회S.SheetName = "Sheet3"
        Me.Fp계좌조회S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp계좌조회S.ColumnCount = 3
        Me.Fp계좌조회S.RowCount = 0
        Me.Fp계좌조회S.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("MySkin", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.Fp계좌조회S.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.Fp계좌조회S.AutoUpdateNotes = True
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 0).Value = "발행날자"
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 1).Value = "계좌번호"
        Me.Fp계좌조회S.ColumnHeader.Cells.Get(0, 2).Value = "금액"
        Me.Fp계좌조회S.Columns.Get(0).Label = "발행날자"
        Me.Fp계좌조회S.Columns.Get(0).Width = 65.0!
        Me.Fp계좌조회S.Columns.Get(1).Label = "계좌번호"
        Me.Fp계좌조회S.Columns.Get(1).Width = 67.0!
        Me.Fp계좌조회S.Columns.Get(2).Label = "금액"
        Me.Fp계좌조회S.Columns.Get(2).Width = 77.0!
        Me.Fp계좌조회S.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp계좌조회S.DefaultStyle.Locked = False
        Me.Fp계좌조회S.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fp계좌조회S.RowHeader.Columns.Default.Resizable = False
        Me.Fp계좌조회S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt매출전표
        '
        Me.bt매출전표.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt매출전표.ContextMenu = Me.ctFAQ
        Me.bt매출전표.Enabled = False
        Me.bt매출전표.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt매출전표.ForeColor = System.Drawing.Color.DeepPink
        Me.bt매출전표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt매출전표.Location = New System.Drawing.Point(740, 284)
        Me.bt매출전표.Name = "bt매출전표"
        Me.bt매출전표.Size = New System.Drawing.Size(69, 32)
        Me.bt매출전표.TabIndex = 187
        Me.bt매출전표.Text = "매출전표"
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.ContextMenu = Me.ctFAQ
        Me.bt전자계산서.Enabled = False
        Me.bt전자계산서.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Red
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(835, 284)
        Me.bt전자계산서.Name = "bt전자계산서"
        Me.bt전자계산서.Size = New System.Drawing.Size(78, 32)
        Me.bt전자계산서.TabIndex = 186
        Me.bt전자계산서.Text = "전자계산서"
        '
        'tb메일
        '
        Me.tb메일.ForeColor = System.Drawing.Color.Red
        Me.tb메일.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb메일.Location = New System.Drawing.Point(49, 244)
        Me.tb메일.Name = "tb메일"
        Me.tb메일.ReadOnly = True
        Me.tb메일.Size = New System.Drawing.Size(122, 21)
        Me.tb메일.TabIndex = 177
        '
        'tb휴대폰
        '
        Me.tb휴대폰.ForeColor = System.Drawing.Color.Red
        Me.tb휴대폰.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰.Location = New System.Drawing.Point(49, 269)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.ReadOnly = True
        Me.tb휴대폰.Size = New System.Drawing.Size(122, 21)
        Me.tb휴대폰.TabIndex = 176
        '
        'bt휴대폰
        '
        Me.bt휴대폰.BackColor = System.Drawing.SystemColors.Control
        Me.bt휴대폰.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt휴대폰.Location = New System.Drawing.Point(9, 267)
        Me.bt휴대폰.Name = "bt휴대폰"
        Me.bt휴대폰.Size = New System.Drawing.Size(34, 23)
        Me.bt휴대폰.TabIndex = 175
        Me.bt휴대폰.Text = "핸"
        Me.ToolTip1.SetToolTip(Me.bt휴대폰, "핸드폰으로 문자전송")
        Me.bt휴대폰.UseVisualStyleBackColor = False
        '
        'bt메일
        '
        Me.bt메일.BackColor = System.Drawing.SystemColors.Control
        Me.bt메일.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt메일.Location = New System.Drawing.Point(8, 242)
        Me.bt메일.Name = "bt메일"
        Me.bt메일.Size = New System.Drawing.Size(38, 23)
        Me.bt메일.TabIndex = 174
        Me.bt메일.Text = "메일"
        Me.ToolTip1.SetToolTip(Me.bt메일, "상호입력후 이메일 보내기")
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'imgDN
        '
        Me.imgDN.Location = New System.Drawing.Point(177, 268)
        Me.imgDN.Name = "imgDN"
        Me.imgDN.Size = New System.Drawing.Size(47, 23)
        Me.imgDN.TabIndex = 170
        Me.imgDN.Text = "DN 추가"
        Me.imgDN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgUP
        '
        Me.imgUP.Location = New System.Drawing.Point(177, 243)
        Me.imgUP.Name = "imgUP"
        Me.imgUP.Size = New System.Drawing.Size(47, 23)
        Me.imgUP.TabIndex = 169
        Me.imgUP.Text = "UP 추가"
        Me.imgUP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb질문업체정보
        '
        Me.tb질문업체정보.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체정보.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체정보.Location = New System.Drawing.Point(230, 15)
        Me.tb질문업체정보.Name = "tb질문업체정보"
        Me.tb질문업체정보.ReadOnly = True
        Me.tb질문업체정보.Size = New System.Drawing.Size(164, 21)
        Me.tb질문업체정보.TabIndex = 168
        '
        'tb질문업체
        '
        Me.tb질문업체.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문업체.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문업체.Location = New System.Drawing.Point(108, 15)
        Me.tb질문업체.Name = "tb질문업체"
        Me.tb질문업체.ReadOnly = True
        Me.tb질문업체.Size = New System.Drawing.Size(116, 21)
        Me.tb질문업체.TabIndex = 167
        '
        'bt용지승인
        '
        Me.bt용지승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt용지승인.ContextMenu = Me.ctFAQ
        Me.bt용지승인.Enabled = False
        Me.bt용지승인.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt용지승인.ForeColor = System.Drawing.Color.Blue
        Me.bt용지승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt용지승인.Location = New System.Drawing.Point(646, 284)
        Me.bt용지승인.Name = "bt용지승인"
        Me.bt용지승인.Size = New System.Drawing.Size(69, 32)
        Me.bt용지승인.TabIndex = 178
        Me.bt용지승인.Text = "용지승인"
        '
        'cb자주사용
        '
        Me.cb자주사용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb자주사용.Location = New System.Drawing.Point(6, 294)
        Me.cb자주사용.MaxDropDownItems = 40
        Me.cb자주사용.Name = "cb자주사용"
        Me.cb자주사용.Size = New System.Drawing.Size(218, 20)
        Me.cb자주사용.TabIndex = 87
        '
        'fpAI
        '
        Me.fpAI.AccessibleDescription = "fa계약, Sheet1, Row 0, Column 0, "
        Me.fpAI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fpAI.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fpAI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fpAI.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpAI.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fpAI.Location = New System.Drawing.Point(554, 15)
        Me.fpAI.Name = "fpAI"
        Me.fpAI.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fpAI.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpAIS})
        Me.fpAI.Size = New System.Drawing.Size(577, 266)
        Me.fpAI.TabIndex = 111
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fpAI.TextTipAppearance = TipAppearance2
        Me.fpAI.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'fpAIS
        '
        Me.fpAIS.Reset()
        Me.fpAIS.SheetName = "Sheet1"
        Me.fpAIS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpAIS.ColumnCount = 6
        Me.fpAIS.RowCount = 10
        Me.fpAIS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("MySkin", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpAIS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpAIS.AutoUpdateNotes = True
        Me.fpAIS.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.fpAIS.Cells.Get(0, 0).Value = "회사명"
        Me.fpAIS.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpAIS.Cells.Get(0, 3).Value = "신청일"
        Me.fpAIS.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpAIS.Cells.Get(1, 0).Value = "종목"
        Me.fpAIS.Cells.Get(1, 3).Value = "컨설턴트"
        Me.fpAIS.Cells.Get(2, 0).Value = "대표자"
        Me.fpAIS.Cells.Get(2, 3).Value = "담당자"
        Me.fpAIS.Cells.Get(3, 0).Value = "업체정보"
        Me.fpAIS.Cells.Get(3, 3).Value = "저장금액"
        Me.fpAIS.Cells.Get(4, 0).Value = "인증서종류"
        Me.fpAIS.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpAIS.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpAIS.Cells.Get(4, 3).Value = "취득기관"
        Me.fpAIS.Cells.Get(5, 0).Value = "유효기간"
        Me.fpAIS.Cells.Get(5, 3).Value = "인증번호"
        Me.fpAIS.Cells.Get(6, 0).Value = "세금계산서"
        Me.fpAIS.Cells.Get(6, 3).Value = "현재처리"
        Me.fpAIS.Cells.Get(7, 0).Value = "공동인증서"
        Me.fpAIS.Cells.Get(7, 3).Value = "입력표시"
        Me.fpAIS.Cells.Get(8, 0).Value = "할인대출"
        Me.fpAIS.Cells.Get(8, 3).ColumnSpan = 3
        Me.fpAIS.Cells.Get(8, 3).RowSpan = 2
        Me.fpAIS.Cells.Get(9, 0).Value = "연락사항"
        Me.fpAIS.Columns.Get(0).Width = 65.0!
        Me.fpAIS.Columns.Get(1).Width = 100.0!
        Me.fpAIS.Columns.Get(2).Width = 100.0!
        Me.fpAIS.Columns.Get(3).Width = 65.0!
        Me.fpAIS.Columns.Get(4).Width = 100.0!
        Me.fpAIS.Columns.Get(5).Width = 100.0!
        Me.fpAIS.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpAIS.DefaultStyle.Locked = False
        Me.fpAIS.DefaultStyle.Parent = "DataAreaDefault"
        Me.fpAIS.RowHeader.Columns.Default.Resizable = False
        Me.fpAIS.Rows.Get(4).Height = 39.0!
        Me.fpAIS.Rows.Get(9).Height = 19.0!
        Me.fpAIS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb답변자
        '
        Me.tb답변자.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변자.Location = New System.Drawing.Point(400, 16)
        Me.tb답변자.Name = "tb답변자"
        Me.tb답변자.Size = New System.Drawing.Size(148, 21)
        Me.tb답변자.TabIndex = 86
        '
        'tb답변
        '
        Me.tb답변.AcceptsReturn = True
        Me.tb답변.BackColor = System.Drawing.Color.LightBlue
        Me.tb답변.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb답변.Location = New System.Drawing.Point(230, 40)
        Me.tb답변.Multiline = True
        Me.tb답변.Name = "tb답변"
        Me.tb답변.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb답변.Size = New System.Drawing.Size(318, 135)
        Me.tb답변.TabIndex = 84
        '
        'bt더미
        '
        Me.bt더미.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt더미.Location = New System.Drawing.Point(630, 218)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(62, 21)
        Me.bt더미.TabIndex = 190
        Me.bt더미.Text = "현재이력"
        Me.bt더미.UseVisualStyleBackColor = True
        '
        'tb질문
        '
        Me.tb질문.AcceptsReturn = True
        Me.tb질문.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb질문.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문.Location = New System.Drawing.Point(8, 40)
        Me.tb질문.Multiline = True
        Me.tb질문.Name = "tb질문"
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(216, 196)
        Me.tb질문.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(720, 294)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 14)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "PQ"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(814, 294)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 14)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "NQ"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(626, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 14)
        Me.Label2.TabIndex = 191
        Me.Label2.Text = "AQ"
        '
        'bt전일
        '
        Me.bt전일.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전일.ContextMenu = Me.ctFAQ
        Me.bt전일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전일.Location = New System.Drawing.Point(1195, 462)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(18, 22)
        Me.bt전일.TabIndex = 182
        Me.bt전일.Text = "<"
        Me.ToolTip1.SetToolTip(Me.bt전일, "현재날자 이전것 보기")
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy/MM/dd"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(1216, 463)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(92, 21)
        Me.dt1.TabIndex = 97
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb안내.Location = New System.Drawing.Point(1148, 511)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(159, 35)
        Me.lb안내.TabIndex = 179
        Me.lb안내.Text = "업무소통관리 실시간 동기화 하기 "
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt수정답하기
        '
        Me.bt수정답하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정답하기.ForeColor = System.Drawing.Color.Blue
        Me.bt수정답하기.Image = CType(resources.GetObject("bt수정답하기.Image"), System.Drawing.Image)
        Me.bt수정답하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정답하기.Location = New System.Drawing.Point(1148, 365)
        Me.bt수정답하기.Name = "bt수정답하기"
        Me.bt수정답하기.Size = New System.Drawing.Size(80, 32)
        Me.bt수정답하기.TabIndex = 93
        Me.bt수정답하기.Text = "수정답하기"
        Me.bt수정답하기.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(1148, 429)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 32)
        Me.bt종료.TabIndex = 91
        Me.bt종료.Text = "종  료"
        '
        'bt추가답하기
        '
        Me.bt추가답하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt추가답하기.Image = CType(resources.GetObject("bt추가답하기.Image"), System.Drawing.Image)
        Me.bt추가답하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt추가답하기.Location = New System.Drawing.Point(1148, 333)
        Me.bt추가답하기.Name = "bt추가답하기"
        Me.bt추가답하기.Size = New System.Drawing.Size(80, 32)
        Me.bt추가답하기.TabIndex = 92
        Me.bt추가답하기.Text = "저장완료"
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.ForeColor = System.Drawing.Color.Black
        Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt새로고침.Location = New System.Drawing.Point(1148, 269)
        Me.bt새로고침.Name = "bt새로고침"
        Me.bt새로고침.Size = New System.Drawing.Size(80, 32)
        Me.bt새로고침.TabIndex = 97
        Me.bt새로고침.Text = "새로고침"
        '
        'ck자동갱신
        '
        Me.ck자동갱신.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck자동갱신.AutoSize = True
        Me.ck자동갱신.Location = New System.Drawing.Point(1150, 252)
        Me.ck자동갱신.Name = "ck자동갱신"
        Me.ck자동갱신.Size = New System.Drawing.Size(72, 16)
        Me.ck자동갱신.TabIndex = 98
        Me.ck자동갱신.Text = "자동갱신"
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(1150, 228)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(87, 21)
        Me.tb검색.TabIndex = 89
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet2"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("MySkin", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = "TimeScheduler1, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(1314, 221)
        Me.fp.TabIndex = 0
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance3
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt서비스등록
        '
        Me.bt서비스등록.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt서비스등록.ContextMenu = Me.ctFAQ
        Me.bt서비스등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt서비스등록.Location = New System.Drawing.Point(1228, 269)
        Me.bt서비스등록.Name = "bt서비스등록"
        Me.bt서비스등록.Size = New System.Drawing.Size(80, 32)
        Me.bt서비스등록.TabIndex = 102
        Me.bt서비스등록.Text = "조예약관리"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(1254, 225)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(54, 27)
        Me.bt검색.TabIndex = 109
        Me.bt검색.Text = "검색"
        Me.ToolTip1.SetToolTip(Me.bt검색, "지우기 -> X ")
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'bt이지팩스
        '
        Me.bt이지팩스.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt이지팩스.ContextMenu = Me.ctFAQ
        Me.bt이지팩스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이지팩스.Location = New System.Drawing.Point(1269, 429)
        Me.bt이지팩스.Name = "bt이지팩스"
        Me.bt이지팩스.Size = New System.Drawing.Size(39, 32)
        Me.bt이지팩스.TabIndex = 185
        Me.bt이지팩스.Text = "교육"
        Me.ToolTip1.SetToolTip(Me.bt이지팩스, "Sheet2 확인전 활성화 안됨")
        '
        'i평가아이콘
        '
        Me.i평가아이콘.ImageStream = CType(resources.GetObject("i평가아이콘.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.i평가아이콘.TransparentColor = System.Drawing.Color.Transparent
        Me.i평가아이콘.Images.SetKeyName(0, "face3.jpg")
        Me.i평가아이콘.Images.SetKeyName(1, "face0.jpg")
        Me.i평가아이콘.Images.SetKeyName(2, "face1.jpg")
        Me.i평가아이콘.Images.SetKeyName(3, "face2.jpg")
        Me.i평가아이콘.Images.SetKeyName(4, "face4.jpg")
        Me.i평가아이콘.Images.SetKeyName(5, "face5.jpg")
        '
        'bt입금확인
        '
        Me.bt입금확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt입금확인.ContextMenu = Me.ctFAQ
        Me.bt입금확인.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt입금확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금확인.Location = New System.Drawing.Point(1228, 301)
        Me.bt입금확인.Name = "bt입금확인"
        Me.bt입금확인.Size = New System.Drawing.Size(80, 32)
        Me.bt입금확인.TabIndex = 108
        Me.bt입금확인.Text = "이전접수"
        '
        'tm1Sec
        '
        Me.tm1Sec.Interval = 1000
        '
        'bt기타메뉴
        '
        Me.bt기타메뉴.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기타메뉴.Image = CType(resources.GetObject("bt기타메뉴.Image"), System.Drawing.Image)
        Me.bt기타메뉴.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기타메뉴.Location = New System.Drawing.Point(1148, 301)
        Me.bt기타메뉴.Name = "bt기타메뉴"
        Me.bt기타메뉴.Size = New System.Drawing.Size(80, 32)
        Me.bt기타메뉴.TabIndex = 110
        Me.bt기타메뉴.Text = "등록차단"
        '
        'bt거래처수정
        '
        Me.bt거래처수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래처수정.ContextMenu = Me.ctFAQ
        Me.bt거래처수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처수정.Location = New System.Drawing.Point(1228, 333)
        Me.bt거래처수정.Name = "bt거래처수정"
        Me.bt거래처수정.Size = New System.Drawing.Size(80, 32)
        Me.bt거래처수정.TabIndex = 182
        Me.bt거래처수정.Text = "거래처수정"
        '
        'bt택배관리
        '
        Me.bt택배관리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt택배관리.ContextMenu = Me.ctFAQ
        Me.bt택배관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt택배관리.Location = New System.Drawing.Point(1228, 365)
        Me.bt택배관리.Name = "bt택배관리"
        Me.bt택배관리.Size = New System.Drawing.Size(80, 32)
        Me.bt택배관리.TabIndex = 183
        Me.bt택배관리.Text = "택배관리"
        '
        'bt가상주문
        '
        Me.bt가상주문.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt가상주문.ContextMenu = Me.ctFAQ
        Me.bt가상주문.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt가상주문.Location = New System.Drawing.Point(1228, 429)
        Me.bt가상주문.Name = "bt가상주문"
        Me.bt가상주문.Size = New System.Drawing.Size(39, 32)
        Me.bt가상주문.TabIndex = 184
        Me.bt가상주문.Text = "실행"
        '
        'tm1000ms컨트롤
        '
        Me.tm1000ms컨트롤.Enabled = True
        Me.tm1000ms컨트롤.Interval = 1000
        '
        'bt맞춤제작
        '
        Me.bt맞춤제작.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt맞춤제작.ContextMenu = Me.ctFAQ
        Me.bt맞춤제작.Image = CType(resources.GetObject("bt맞춤제작.Image"), System.Drawing.Image)
        Me.bt맞춤제작.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt맞춤제작.Location = New System.Drawing.Point(1228, 397)
        Me.bt맞춤제작.Name = "bt맞춤제작"
        Me.bt맞춤제작.Size = New System.Drawing.Size(80, 32)
        Me.bt맞춤제작.TabIndex = 186
        Me.bt맞춤제작.Text = "맞춤제작"
        Me.bt맞춤제작.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt검색지우기
        '
        Me.bt검색지우기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색지우기.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색지우기.Location = New System.Drawing.Point(1239, 229)
        Me.bt검색지우기.Name = "bt검색지우기"
        Me.bt검색지우기.Size = New System.Drawing.Size(14, 21)
        Me.bt검색지우기.TabIndex = 187
        Me.bt검색지우기.Text = "X"
        Me.bt검색지우기.UseVisualStyleBackColor = True
        '
        'Desk용지주문관리
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1314, 551)
        Me.Controls.Add(Me.bt검색지우기)
        Me.Controls.Add(Me.bt맞춤제작)
        Me.Controls.Add(Me.bt이지팩스)
        Me.Controls.Add(Me.bt가상주문)
        Me.Controls.Add(Me.bt전일)
        Me.Controls.Add(Me.bt택배관리)
        Me.Controls.Add(Me.bt거래처수정)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt기타메뉴)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt입금확인)
        Me.Controls.Add(Me.bt서비스등록)
        Me.Controls.Add(Me.bt수정답하기)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt추가답하기)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.ck자동갱신)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt저장보내기)
        Me.Controls.Add(Me.gb입력)
        Me.Controls.Add(Me.tb검색)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1110, 500)
        Me.Name = "Desk용지주문관리"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "업무소통관리 실시간 동기화 폼"
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        CType(Me.Fp계좌조회, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp계좌조회S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpAIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
