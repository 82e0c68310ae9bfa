Partial Class DB등록
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container

        Me.rd신규 = New System.Windows.Forms.RadioButton()
        Me.rdDB등록 = New System.Windows.Forms.RadioButton()
        Me.bt백업파일선택 = New System.Windows.Forms.Button()
        Me.GrpDB등록 = New System.Windows.Forms.GroupBox()
        Me.grp로컬SQL경로 = New System.Windows.Forms.GroupBox()
        Me.bt서버확인local = New System.Windows.Forms.Button()
        Me.tb패스워드 = New System.Windows.Forms.TextBox()
        Me.tbIDlocal = New System.Windows.Forms.TextBox()
        Me.lblPWD = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.tbDB이름local = New System.Windows.Forms.TextBox()
        Me.lblDB이름 = New System.Windows.Forms.Label()
        Me.lbl서버이름 = New System.Windows.Forms.Label()
        Me.tb서버이름local = New System.Windows.Forms.TextBox()
        Me.lb파일경로 = New System.Windows.Forms.Label()
        Me.rdMSSQL = New System.Windows.Forms.RadioButton()
        Me.rdMDB = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bt회사정보복사 = New System.Windows.Forms.Button()
        Me.gbWEBID정보 = New System.Windows.Forms.GroupBox()
        Me.bt웹적용 = New System.Windows.Forms.Button()
        Me.tbWEBID최근접속 = New System.Windows.Forms.TextBox()
        Me.tbWEBID등록 = New System.Windows.Forms.TextBox()
        Me.tbWEBIDDB패스워드 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ckWEBID활성 = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbWEBID데이타베이스 = New System.Windows.Forms.TextBox()
        Me.tbWEBID데이타소스 = New System.Windows.Forms.TextBox()
        Me.tbWEBIDDB아이디 = New System.Windows.Forms.TextBox()
        Me.tbWEBID사업번호 = New System.Windows.Forms.TextBox()
        Me.tbWEBID상호 = New System.Windows.Forms.TextBox()
        Me.tbWEBID = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.bt업데이트 = New System.Windows.Forms.Button()
        Me.btn다시읽기 = New System.Windows.Forms.Button()
        Me.gbDB호스팅정보 = New System.Windows.Forms.GroupBox()
        Me.bt40년 = New System.Windows.Forms.Button()
        Me.bt1년 = New System.Windows.Forms.Button()
        Me.tb호스팅승인자 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tb호스팅등록 = New System.Windows.Forms.TextBox()
        Me.tb호스팅최초등록 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dtp호스팅종료일 = New System.Windows.Forms.DateTimePicker()
        Me.dtp호스팅시작일 = New System.Windows.Forms.DateTimePicker()
        Me.cb호스팅DB서버 = New System.Windows.Forms.ComboBox()
        Me.nud호스팅사용자수 = New System.Windows.Forms.NumericUpDown()
        Me.tb호스팅PWD = New System.Windows.Forms.TextBox()
        Me.tb호스팅ID = New System.Windows.Forms.TextBox()
        Me.tb호스팅비고 = New System.Windows.Forms.TextBox()
        Me.tb호스팅입금액 = New System.Windows.Forms.TextBox()
        Me.tb호스팅사업번호 = New System.Windows.Forms.TextBox()
        Me.tb호스팅상호 = New System.Windows.Forms.TextBox()
        Me.tb호스팅DB이름 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gb거래처정보 = New System.Windows.Forms.GroupBox()
        Me.bt거래처코드변경 = New System.Windows.Forms.Button()
        Me.cb특수업종웹아이디 = New System.Windows.Forms.ComboBox()
        Me.tb구분 = New System.Windows.Forms.TextBox()
        Me.bt구분찾기 = New System.Windows.Forms.Button()
        Me.cb특수업종 = New System.Windows.Forms.ComboBox()
        Me.tb관리코드 = New System.Windows.Forms.TextBox()
        Me.tb거래처기타번호 = New System.Windows.Forms.TextBox()
        Me.tb거래처사업번호 = New System.Windows.Forms.TextBox()
        Me.nud웹주문수 = New System.Windows.Forms.NumericUpDown()
        Me.nud웹사용자수 = New System.Windows.Forms.NumericUpDown()
        Me.tb특수업종웹아이디 = New System.Windows.Forms.TextBox()
        Me.tb거래처상호 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tab등록해지수정 = New System.Windows.Forms.TabControl()
        Me.tp등록 = New System.Windows.Forms.TabPage()
        Me.tb복구암호 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.rd고객복구 = New System.Windows.Forms.RadioButton()
        Me.rd서버복구 = New System.Windows.Forms.RadioButton()
        Me.grp서버복구 = New System.Windows.Forms.GroupBox()
        Me.tb백업경로 = New System.Windows.Forms.TextBox()
        Me.bt서버목록조회 = New System.Windows.Forms.Button()
        Me.cb백업목록 = New System.Windows.Forms.ComboBox()
        Me.bt복구실행 = New System.Windows.Forms.Button()
        Me.bt고객자료복구 = New System.Windows.Forms.Button()
        Me.bt신규등록실행 = New System.Windows.Forms.Button()
        Me.tp해지 = New System.Windows.Forms.TabPage()
        Me.lbl이메일주소 = New System.Windows.Forms.Label()
        Me.lb파일저장경로 = New System.Windows.Forms.Label()
        Me.bt파일저장실행 = New System.Windows.Forms.Button()
        Me.bt저장경로 = New System.Windows.Forms.Button()
        Me.bt메일전송 = New System.Windows.Forms.Button()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.rd파일저장 = New System.Windows.Forms.RadioButton()
        Me.rdEmail = New System.Windows.Forms.RadioButton()
        Me.tp수정 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tbPWD수정후 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cbDB서버수정후 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tbDB이름수정후 = New System.Windows.Forms.TextBox()
        Me.tbID수정후 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbPWD수정전 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cbDB서버수정전 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbDB이름수정전 = New System.Windows.Forms.TextBox()
        Me.tbID수정전 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btDB서버업데이트 = New System.Windows.Forms.Button()
        Me.tp차단 = New System.Windows.Forms.TabPage()
        Me.bt차단해지 = New System.Windows.Forms.Button()
        Me.bt오프라인 = New System.Windows.Forms.Button()
        Me.lb상태값 = New System.Windows.Forms.Label()
        Me.btn상태확인 = New System.Windows.Forms.Button()
        Me.lb테이블 = New System.Windows.Forms.Label()
        Me.pbarSUB = New System.Windows.Forms.ProgressBar()
        Me.lb퍼센트 = New System.Windows.Forms.Label()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.CdUnZipNET1 = New VelnoLia.CDUnZipNET(Me.components)
        Me.CdZipNET1 = New VelnoLia.CDZipNET(Me.components)
        Me.dlg백업폴더 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tmBar = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GrpDB등록.SuspendLayout()
        Me.grp로컬SQL경로.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbWEBID정보.SuspendLayout()
        Me.gbDB호스팅정보.SuspendLayout()
        CType(Me.nud호스팅사용자수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb거래처정보.SuspendLayout()
        CType(Me.nud웹주문수, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud웹사용자수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab등록해지수정.SuspendLayout()
        Me.tp등록.SuspendLayout()
        Me.grp서버복구.SuspendLayout()
        Me.tp해지.SuspendLayout()
        Me.tp수정.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tp차단.SuspendLayout()
        Me.SuspendLayout()
        '
        'rd신규
        '
        Me.rd신규.AutoSize = True
        Me.rd신규.Checked = True
        Me.rd신규.Location = New System.Drawing.Point(19, 16)
        Me.rd신규.Name = "rd신규"
        Me.rd신규.Size = New System.Drawing.Size(47, 16)
        Me.rd신규.TabIndex = 0
        Me.rd신규.TabStop = True
        Me.rd신규.Text = "신규"
        Me.rd신규.UseVisualStyleBackColor = True
        '
        'rdDB등록
        '
        Me.rdDB등록.AutoSize = True
        Me.rdDB등록.Location = New System.Drawing.Point(99, 16)
        Me.rdDB등록.Name = "rdDB등록"
        Me.rdDB등록.Size = New System.Drawing.Size(63, 16)
        Me.rdDB등록.TabIndex = 1
        Me.rdDB등록.Text = "DB백업"
        Me.rdDB등록.UseVisualStyleBackColor = True
        '
        'bt백업파일선택
        '
        Me.bt백업파일선택.Location = New System.Drawing.Point(6, 42)
        Me.bt백업파일선택.Name = "bt백업파일선택"
        Me.bt백업파일선택.Size = New System.Drawing.Size(92, 24)
        Me.bt백업파일선택.TabIndex = 1
        Me.bt백업파일선택.Text = "파일선택"
        Me.bt백업파일선택.UseVisualStyleBackColor = True
        '
        'GrpDB등록
        '
        Me.GrpDB등록.Controls.Add(Me.grp로컬SQL경로)
        Me.GrpDB등록.Controls.Add(Me.lb파일경로)
        Me.GrpDB등록.Controls.Add(Me.rdMSSQL)
        Me.GrpDB등록.Controls.Add(Me.rdMDB)
        Me.GrpDB등록.Controls.Add(Me.bt백업파일선택)
        Me.GrpDB등록.Location = New System.Drawing.Point(174, 18)
        Me.GrpDB등록.Name = "GrpDB등록"
        Me.GrpDB등록.Size = New System.Drawing.Size(389, 196)
        Me.GrpDB등록.TabIndex = 3
        Me.GrpDB등록.TabStop = False
        Me.GrpDB등록.Text = "복구방법 선택"
        Me.GrpDB등록.Visible = False
        '
        'grp로컬SQL경로
        '
        Me.grp로컬SQL경로.Controls.Add(Me.bt서버확인local)
        Me.grp로컬SQL경로.Controls.Add(Me.tb패스워드)
        Me.grp로컬SQL경로.Controls.Add(Me.tbIDlocal)
        Me.grp로컬SQL경로.Controls.Add(Me.lblPWD)
        Me.grp로컬SQL경로.Controls.Add(Me.lblID)
        Me.grp로컬SQL경로.Controls.Add(Me.tbDB이름local)
        Me.grp로컬SQL경로.Controls.Add(Me.lblDB이름)
        Me.grp로컬SQL경로.Controls.Add(Me.lbl서버이름)
        Me.grp로컬SQL경로.Controls.Add(Me.tb서버이름local)
        Me.grp로컬SQL경로.Location = New System.Drawing.Point(16, 79)
        Me.grp로컬SQL경로.Name = "grp로컬SQL경로"
        Me.grp로컬SQL경로.Size = New System.Drawing.Size(365, 107)
        Me.grp로컬SQL경로.TabIndex = 6
        Me.grp로컬SQL경로.TabStop = False
        Me.grp로컬SQL경로.Text = "새 DB 정보입력(데이터가져오기)"
        Me.grp로컬SQL경로.Visible = False
        '
        'bt서버확인local
        '
        Me.bt서버확인local.Location = New System.Drawing.Point(251, 75)
        Me.bt서버확인local.Name = "bt서버확인local"
        Me.bt서버확인local.Size = New System.Drawing.Size(92, 20)
        Me.bt서버확인local.TabIndex = 6
        Me.bt서버확인local.Text = "서버연결확인"
        Me.bt서버확인local.UseVisualStyleBackColor = True
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(79, 75)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.Size = New System.Drawing.Size(102, 21)
        Me.tb패스워드.TabIndex = 4
        '
        'tbIDlocal
        '
        Me.tbIDlocal.Location = New System.Drawing.Point(251, 49)
        Me.tbIDlocal.Name = "tbIDlocal"
        Me.tbIDlocal.Size = New System.Drawing.Size(93, 21)
        Me.tbIDlocal.TabIndex = 3
        Me.tbIDlocal.Text = "sa"
        '
        'lblPWD
        '
        Me.lblPWD.AutoSize = True
        Me.lblPWD.Location = New System.Drawing.Point(24, 78)
        Me.lblPWD.Name = "lblPWD"
        Me.lblPWD.Size = New System.Drawing.Size(31, 12)
        Me.lblPWD.TabIndex = 5
        Me.lblPWD.Text = "PWD"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(219, 52)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(16, 12)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "ID"
        '
        'tbDB이름local
        '
        Me.tbDB이름local.Location = New System.Drawing.Point(79, 49)
        Me.tbDB이름local.Name = "tbDB이름local"
        Me.tbDB이름local.Size = New System.Drawing.Size(123, 21)
        Me.tbDB이름local.TabIndex = 2
        '
        'lblDB이름
        '
        Me.lblDB이름.AutoSize = True
        Me.lblDB이름.Location = New System.Drawing.Point(24, 47)
        Me.lblDB이름.Name = "lblDB이름"
        Me.lblDB이름.Size = New System.Drawing.Size(45, 12)
        Me.lblDB이름.TabIndex = 2
        Me.lblDB이름.Text = "DB명칭"
        '
        'lbl서버이름
        '
        Me.lbl서버이름.AutoSize = True
        Me.lbl서버이름.Location = New System.Drawing.Point(20, 25)
        Me.lbl서버이름.Name = "lbl서버이름"
        Me.lbl서버이름.Size = New System.Drawing.Size(53, 12)
        Me.lbl서버이름.TabIndex = 1
        Me.lbl서버이름.Text = "서버이름"
        '
        'tb서버이름local
        '
        Me.tb서버이름local.Location = New System.Drawing.Point(79, 20)
        Me.tb서버이름local.Name = "tb서버이름local"
        Me.tb서버이름local.Size = New System.Drawing.Size(265, 21)
        Me.tb서버이름local.TabIndex = 1
        '
        'lb파일경로
        '
        Me.lb파일경로.AutoSize = True
        Me.lb파일경로.Location = New System.Drawing.Point(117, 48)
        Me.lb파일경로.Name = "lb파일경로"
        Me.lb파일경로.Size = New System.Drawing.Size(53, 12)
        Me.lb파일경로.TabIndex = 5
        Me.lb파일경로.Text = "파일경로"
        '
        'rdMSSQL
        '
        Me.rdMSSQL.AutoSize = True
        Me.rdMSSQL.Location = New System.Drawing.Point(154, 20)
        Me.rdMSSQL.Name = "rdMSSQL"
        Me.rdMSSQL.Size = New System.Drawing.Size(87, 16)
        Me.rdMSSQL.TabIndex = 2
        Me.rdMSSQL.TabStop = True
        Me.rdMSSQL.Text = "MS-SQL 가져오기"
        Me.rdMSSQL.UseVisualStyleBackColor = True
        '
        'rdMDB
        '
        Me.rdMDB.AutoSize = True
        Me.rdMDB.Location = New System.Drawing.Point(6, 20)
        Me.rdMDB.Name = "rdMDB"
        Me.rdMDB.Size = New System.Drawing.Size(117, 16)
        Me.rdMDB.TabIndex = 1
        Me.rdMDB.TabStop = True
        Me.rdMDB.Text = "자료복구(MDB)MSSQL"
        Me.rdMDB.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bt회사정보복사)
        Me.GroupBox2.Controls.Add(Me.gbWEBID정보)
        Me.GroupBox2.Controls.Add(Me.bt업데이트)
        Me.GroupBox2.Controls.Add(Me.btn다시읽기)
        Me.GroupBox2.Controls.Add(Me.gbDB호스팅정보)
        Me.GroupBox2.Controls.Add(Me.gb거래처정보)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(880, 398)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'bt회사정보복사
        '
        Me.bt회사정보복사.Location = New System.Drawing.Point(697, 24)
        Me.bt회사정보복사.Name = "bt회사정보복사"
        Me.bt회사정보복사.Size = New System.Drawing.Size(83, 45)
        Me.bt회사정보복사.TabIndex = 24
        Me.bt회사정보복사.Text = "회사설정복사"
        Me.bt회사정보복사.UseVisualStyleBackColor = True
        '
        'gbWEBID정보
        '
        Me.gbWEBID정보.Controls.Add(Me.bt웹적용)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID최근접속)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID등록)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBIDDB패스워드)
        Me.gbWEBID정보.Controls.Add(Me.Label31)
        Me.gbWEBID정보.Controls.Add(Me.ckWEBID활성)
        Me.gbWEBID정보.Controls.Add(Me.Label35)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID데이타베이스)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID데이타소스)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBIDDB아이디)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID사업번호)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID상호)
        Me.gbWEBID정보.Controls.Add(Me.tbWEBID)
        Me.gbWEBID정보.Controls.Add(Me.Label33)
        Me.gbWEBID정보.Controls.Add(Me.Label34)
        Me.gbWEBID정보.Controls.Add(Me.Label39)
        Me.gbWEBID정보.Controls.Add(Me.Label40)
        Me.gbWEBID정보.Controls.Add(Me.Label41)
        Me.gbWEBID정보.Controls.Add(Me.Label42)
        Me.gbWEBID정보.Controls.Add(Me.Label43)
        Me.gbWEBID정보.Location = New System.Drawing.Point(5, 140)
        Me.gbWEBID정보.Name = "gbWEBID정보"
        Me.gbWEBID정보.Size = New System.Drawing.Size(869, 100)
        Me.gbWEBID정보.TabIndex = 1
        Me.gbWEBID정보.TabStop = False
        Me.gbWEBID정보.Text = " WEB ID정보"
        '
        'bt웹적용
        '
        Me.bt웹적용.Location = New System.Drawing.Point(780, 35)
        Me.bt웹적용.Name = "bt웹적용"
        Me.bt웹적용.Size = New System.Drawing.Size(83, 35)
        Me.bt웹적용.TabIndex = 65
        Me.bt웹적용.Text = "설정"
        Me.bt웹적용.UseVisualStyleBackColor = True
        '
        'tbWEBID최근접속
        '
        Me.tbWEBID최근접속.Location = New System.Drawing.Point(303, 74)
        Me.tbWEBID최근접속.Name = "tbWEBID최근접속"
        Me.tbWEBID최근접속.ReadOnly = True
        Me.tbWEBID최근접속.Size = New System.Drawing.Size(189, 21)
        Me.tbWEBID최근접속.TabIndex = 63
        '
        'tbWEBID등록
        '
        Me.tbWEBID등록.Location = New System.Drawing.Point(67, 71)
        Me.tbWEBID등록.Name = "tbWEBID등록"
        Me.tbWEBID등록.ReadOnly = True
        Me.tbWEBID등록.Size = New System.Drawing.Size(153, 21)
        Me.tbWEBID등록.TabIndex = 62
        '
        'tbWEBIDDB패스워드
        '
        Me.tbWEBIDDB패스워드.Location = New System.Drawing.Point(624, 71)
        Me.tbWEBIDDB패스워드.Name = "tbWEBIDDB패스워드"
        Me.tbWEBIDDB패스워드.Size = New System.Drawing.Size(141, 21)
        Me.tbWEBIDDB패스워드.TabIndex = 61
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(541, 74)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(69, 12)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = "DB패스워드"
        '
        'ckWEBID활성
        '
        Me.ckWEBID활성.AutoSize = True
        Me.ckWEBID활성.Enabled = False
        Me.ckWEBID활성.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ckWEBID활성.Location = New System.Drawing.Point(441, 47)
        Me.ckWEBID활성.Name = "ckWEBID활성"
        Me.ckWEBID활성.Size = New System.Drawing.Size(54, 17)
        Me.ckWEBID활성.TabIndex = 59
        Me.ckWEBID활성.Text = "HTTP"
        Me.ckWEBID활성.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 12)
        Me.Label35.TabIndex = 58
        Me.Label35.Text = "서버정보"
        '
        'tbWEBID데이타베이스
        '
        Me.tbWEBID데이타베이스.Location = New System.Drawing.Point(624, 16)
        Me.tbWEBID데이타베이스.Name = "tbWEBID데이타베이스"
        Me.tbWEBID데이타베이스.Size = New System.Drawing.Size(141, 21)
        Me.tbWEBID데이타베이스.TabIndex = 3
        '
        'tbWEBID데이타소스
        '
        Me.tbWEBID데이타소스.Location = New System.Drawing.Point(303, 16)
        Me.tbWEBID데이타소스.Name = "tbWEBID데이타소스"
        Me.tbWEBID데이타소스.Size = New System.Drawing.Size(223, 21)
        Me.tbWEBID데이타소스.TabIndex = 2
        '
        'tbWEBIDDB아이디
        '
        Me.tbWEBIDDB아이디.Location = New System.Drawing.Point(624, 43)
        Me.tbWEBIDDB아이디.Name = "tbWEBIDDB아이디"
        Me.tbWEBIDDB아이디.Size = New System.Drawing.Size(141, 21)
        Me.tbWEBIDDB아이디.TabIndex = 6
        '
        'tbWEBID사업번호
        '
        Me.tbWEBID사업번호.Location = New System.Drawing.Point(303, 43)
        Me.tbWEBID사업번호.Name = "tbWEBID사업번호"
        Me.tbWEBID사업번호.Size = New System.Drawing.Size(117, 21)
        Me.tbWEBID사업번호.TabIndex = 5
        '
        'tbWEBID상호
        '
        Me.tbWEBID상호.Location = New System.Drawing.Point(67, 43)
        Me.tbWEBID상호.Name = "tbWEBID상호"
        Me.tbWEBID상호.Size = New System.Drawing.Size(153, 21)
        Me.tbWEBID상호.TabIndex = 4
        '
        'tbWEBID
        '
        Me.tbWEBID.Location = New System.Drawing.Point(67, 16)
        Me.tbWEBID.Name = "tbWEBID"
        Me.tbWEBID.Size = New System.Drawing.Size(153, 21)
        Me.tbWEBID.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label33.Location = New System.Drawing.Point(541, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(83, 12)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "DB데이타베이스"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(237, 19)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 12)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "서버이름IP"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(237, 77)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 12)
        Me.Label39.TabIndex = 2
        Me.Label39.Text = "최근접속"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(9, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 12)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "등록"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(541, 46)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(57, 12)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "DB아이디"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(235, 46)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 12)
        Me.Label42.TabIndex = 1
        Me.Label42.Text = "사업번호"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(9, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(29, 12)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "상호"
        '
        'bt업데이트
        '
        Me.bt업데이트.Location = New System.Drawing.Point(791, 24)
        Me.bt업데이트.Name = "bt업데이트"
        Me.bt업데이트.Size = New System.Drawing.Size(83, 45)
        Me.bt업데이트.TabIndex = 23
        Me.bt업데이트.Text = "정보수정"
        Me.bt업데이트.UseVisualStyleBackColor = True
        '
        'btn다시읽기
        '
        Me.btn다시읽기.Location = New System.Drawing.Point(791, 77)
        Me.btn다시읽기.Name = "btn다시읽기"
        Me.btn다시읽기.Size = New System.Drawing.Size(85, 45)
        Me.btn다시읽기.TabIndex = 22
        Me.btn다시읽기.Text = "화면 리셋"
        Me.btn다시읽기.UseVisualStyleBackColor = True
        '
        'gbDB호스팅정보
        '
        Me.gbDB호스팅정보.Controls.Add(Me.bt40년)
        Me.gbDB호스팅정보.Controls.Add(Me.bt1년)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅승인자)
        Me.gbDB호스팅정보.Controls.Add(Me.Label32)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅등록)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅최초등록)
        Me.gbDB호스팅정보.Controls.Add(Me.Label7)
        Me.gbDB호스팅정보.Controls.Add(Me.Label6)
        Me.gbDB호스팅정보.Controls.Add(Me.dtp호스팅종료일)
        Me.gbDB호스팅정보.Controls.Add(Me.dtp호스팅시작일)
        Me.gbDB호스팅정보.Controls.Add(Me.cb호스팅DB서버)
        Me.gbDB호스팅정보.Controls.Add(Me.nud호스팅사용자수)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅PWD)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅ID)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅비고)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅입금액)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅사업번호)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅상호)
        Me.gbDB호스팅정보.Controls.Add(Me.tb호스팅DB이름)
        Me.gbDB호스팅정보.Controls.Add(Me.Label9)
        Me.gbDB호스팅정보.Controls.Add(Me.Label8)
        Me.gbDB호스팅정보.Controls.Add(Me.Label5)
        Me.gbDB호스팅정보.Controls.Add(Me.Label11)
        Me.gbDB호스팅정보.Controls.Add(Me.Label15)
        Me.gbDB호스팅정보.Controls.Add(Me.Label13)
        Me.gbDB호스팅정보.Controls.Add(Me.Label14)
        Me.gbDB호스팅정보.Controls.Add(Me.Label12)
        Me.gbDB호스팅정보.Controls.Add(Me.Label3)
        Me.gbDB호스팅정보.Controls.Add(Me.Label2)
        Me.gbDB호스팅정보.Controls.Add(Me.Label1)
        Me.gbDB호스팅정보.Location = New System.Drawing.Point(5, 256)
        Me.gbDB호스팅정보.Name = "gbDB호스팅정보"
        Me.gbDB호스팅정보.Size = New System.Drawing.Size(869, 136)
        Me.gbDB호스팅정보.TabIndex = 0
        Me.gbDB호스팅정보.TabStop = False
        Me.gbDB호스팅정보.Text = "Web지정사업자"
        '
        'bt40년
        '
        Me.bt40년.Location = New System.Drawing.Point(426, 75)
        Me.bt40년.Name = "bt40년"
        Me.bt40년.Size = New System.Drawing.Size(50, 20)
        Me.bt40년.TabIndex = 69
        Me.bt40년.Text = "40년"
        Me.bt40년.UseVisualStyleBackColor = True
        '
        'bt1년
        '
        Me.bt1년.Location = New System.Drawing.Point(370, 75)
        Me.bt1년.Name = "bt1년"
        Me.bt1년.Size = New System.Drawing.Size(50, 20)
        Me.bt1년.TabIndex = 7
        Me.bt1년.Text = "+1년"
        Me.bt1년.UseVisualStyleBackColor = True
        '
        'tb호스팅승인자
        '
        Me.tb호스팅승인자.Location = New System.Drawing.Point(535, 45)
        Me.tb호스팅승인자.Name = "tb호스팅승인자"
        Me.tb호스팅승인자.ReadOnly = True
        Me.tb호스팅승인자.Size = New System.Drawing.Size(207, 21)
        Me.tb호스팅승인자.TabIndex = 68
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(485, 50)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 12)
        Me.Label32.TabIndex = 67
        Me.Label32.Text = "승인자"
        '
        'tb호스팅등록
        '
        Me.tb호스팅등록.Location = New System.Drawing.Point(742, 75)
        Me.tb호스팅등록.Name = "tb호스팅등록"
        Me.tb호스팅등록.ReadOnly = True
        Me.tb호스팅등록.Size = New System.Drawing.Size(113, 21)
        Me.tb호스팅등록.TabIndex = 66
        '
        'tb호스팅최초등록
        '
        Me.tb호스팅최초등록.Location = New System.Drawing.Point(596, 74)
        Me.tb호스팅최초등록.Name = "tb호스팅최초등록"
        Me.tb호스팅최초등록.ReadOnly = True
        Me.tb호스팅최초등록.Size = New System.Drawing.Size(106, 21)
        Me.tb호스팅최초등록.TabIndex = 65
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(358, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 12)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "종료"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(214, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 12)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "시작"
        '
        'dtp호스팅종료일
        '
        Me.dtp호스팅종료일.CustomFormat = "yyyy년MM월dd일"
        Me.dtp호스팅종료일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp호스팅종료일.Location = New System.Drawing.Point(228, 74)
        Me.dtp호스팅종료일.Name = "dtp호스팅종료일"
        Me.dtp호스팅종료일.Size = New System.Drawing.Size(136, 21)
        Me.dtp호스팅종료일.TabIndex = 12
        Me.dtp호스팅종료일.Value = New Date(2017, 2, 7, 0, 0, 0, 0)
        '
        'dtp호스팅시작일
        '
        Me.dtp호스팅시작일.CustomFormat = "yyyy년MM월dd일"
        Me.dtp호스팅시작일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp호스팅시작일.Location = New System.Drawing.Point(49, 74)
        Me.dtp호스팅시작일.Name = "dtp호스팅시작일"
        Me.dtp호스팅시작일.Size = New System.Drawing.Size(127, 21)
        Me.dtp호스팅시작일.TabIndex = 10
        Me.dtp호스팅시작일.Value = New Date(2017, 2, 7, 0, 0, 0, 0)
        '
        'cb호스팅DB서버
        '
        Me.cb호스팅DB서버.FormattingEnabled = True
        Me.cb호스팅DB서버.Items.AddRange(New Object() {"", "123", "456", "789"})
        Me.cb호스팅DB서버.Location = New System.Drawing.Point(536, 16)
        Me.cb호스팅DB서버.Name = "cb호스팅DB서버"
        Me.cb호스팅DB서버.Size = New System.Drawing.Size(68, 20)
        Me.cb호스팅DB서버.TabIndex = 8
        '
        'nud호스팅사용자수
        '
        Me.nud호스팅사용자수.Location = New System.Drawing.Point(692, 16)
        Me.nud호스팅사용자수.Name = "nud호스팅사용자수"
        Me.nud호스팅사용자수.Size = New System.Drawing.Size(52, 21)
        Me.nud호스팅사용자수.TabIndex = 7
        Me.nud호스팅사용자수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tb호스팅PWD
        '
        Me.tb호스팅PWD.Location = New System.Drawing.Point(395, 16)
        Me.tb호스팅PWD.Name = "tb호스팅PWD"
        Me.tb호스팅PWD.Size = New System.Drawing.Size(76, 21)
        Me.tb호스팅PWD.TabIndex = 3
        '
        'tb호스팅ID
        '
        Me.tb호스팅ID.Location = New System.Drawing.Point(235, 16)
        Me.tb호스팅ID.Name = "tb호스팅ID"
        Me.tb호스팅ID.Size = New System.Drawing.Size(109, 21)
        Me.tb호스팅ID.TabIndex = 2
        '
        'tb호스팅비고
        '
        Me.tb호스팅비고.Location = New System.Drawing.Point(49, 109)
        Me.tb호스팅비고.Name = "tb호스팅비고"
        Me.tb호스팅비고.Size = New System.Drawing.Size(693, 21)
        Me.tb호스팅비고.TabIndex = 9
        '
        'tb호스팅입금액
        '
        Me.tb호스팅입금액.Location = New System.Drawing.Point(400, 45)
        Me.tb호스팅입금액.Name = "tb호스팅입금액"
        Me.tb호스팅입금액.Size = New System.Drawing.Size(71, 21)
        Me.tb호스팅입금액.TabIndex = 6
        '
        'tb호스팅사업번호
        '
        Me.tb호스팅사업번호.Location = New System.Drawing.Point(267, 45)
        Me.tb호스팅사업번호.Name = "tb호스팅사업번호"
        Me.tb호스팅사업번호.Size = New System.Drawing.Size(87, 21)
        Me.tb호스팅사업번호.TabIndex = 5
        '
        'tb호스팅상호
        '
        Me.tb호스팅상호.Location = New System.Drawing.Point(49, 45)
        Me.tb호스팅상호.Name = "tb호스팅상호"
        Me.tb호스팅상호.Size = New System.Drawing.Size(159, 21)
        Me.tb호스팅상호.TabIndex = 4
        '
        'tb호스팅DB이름
        '
        Me.tb호스팅DB이름.Location = New System.Drawing.Point(65, 16)
        Me.tb호스팅DB이름.Name = "tb호스팅DB이름"
        Me.tb호스팅DB이름.Size = New System.Drawing.Size(143, 21)
        Me.tb호스팅DB이름.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(485, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 12)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "가능수"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(632, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "서버명칭"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "서버"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "기타"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(708, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "등록"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(560, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "최초"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(193, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "기간"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "시작"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(358, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "사업자"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(214, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "사업번호"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "상호"
        '
        'gb거래처정보
        '
        Me.gb거래처정보.Controls.Add(Me.bt거래처코드변경)
        Me.gb거래처정보.Controls.Add(Me.cb특수업종웹아이디)
        Me.gb거래처정보.Controls.Add(Me.tb구분)
        Me.gb거래처정보.Controls.Add(Me.bt구분찾기)
        Me.gb거래처정보.Controls.Add(Me.cb특수업종)
        Me.gb거래처정보.Controls.Add(Me.tb관리코드)
        Me.gb거래처정보.Controls.Add(Me.tb거래처기타번호)
        Me.gb거래처정보.Controls.Add(Me.tb거래처사업번호)
        Me.gb거래처정보.Controls.Add(Me.nud웹주문수)
        Me.gb거래처정보.Controls.Add(Me.nud웹사용자수)
        Me.gb거래처정보.Controls.Add(Me.tb특수업종웹아이디)
        Me.gb거래처정보.Controls.Add(Me.tb거래처상호)
        Me.gb거래처정보.Controls.Add(Me.Label16)
        Me.gb거래처정보.Controls.Add(Me.Label4)
        Me.gb거래처정보.Controls.Add(Me.Label30)
        Me.gb거래처정보.Controls.Add(Me.Label10)
        Me.gb거래처정보.Controls.Add(Me.Label21)
        Me.gb거래처정보.Controls.Add(Me.Label19)
        Me.gb거래처정보.Controls.Add(Me.Label20)
        Me.gb거래처정보.Controls.Add(Me.Label18)
        Me.gb거래처정보.Controls.Add(Me.Label17)
        Me.gb거래처정보.Location = New System.Drawing.Point(5, 20)
        Me.gb거래처정보.Name = "gb거래처정보"
        Me.gb거래처정보.Size = New System.Drawing.Size(668, 105)
        Me.gb거래처정보.TabIndex = 2
        Me.gb거래처정보.TabStop = False
        Me.gb거래처정보.Text = " 계약된 거래처 정보 및 프로그램이용정보"
        '
        'bt거래처코드변경
        '
        Me.bt거래처코드변경.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처코드변경.ForeColor = System.Drawing.Color.Blue
        Me.bt거래처코드변경.Location = New System.Drawing.Point(223, 40)
        Me.bt거래처코드변경.Name = "bt거래처코드변경"
        Me.bt거래처코드변경.Size = New System.Drawing.Size(63, 28)
        Me.bt거래처코드변경.TabIndex = 70
        Me.bt거래처코드변경.TabStop = False
        Me.bt거래처코드변경.Text = "코드변경"
        Me.bt거래처코드변경.UseVisualStyleBackColor = False
        '
        'cb특수업종웹아이디
        '
        Me.cb특수업종웹아이디.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb특수업종웹아이디.FormattingEnabled = True
        Me.cb특수업종웹아이디.Location = New System.Drawing.Point(194, 73)
        Me.cb특수업종웹아이디.Name = "cb특수업종웹아이디"
        Me.cb특수업종웹아이디.Size = New System.Drawing.Size(131, 20)
        Me.cb특수업종웹아이디.TabIndex = 69
        '
        'tb구분
        '
        Me.tb구분.Location = New System.Drawing.Point(298, 16)
        Me.tb구분.Name = "tb구분"
        Me.tb구분.ReadOnly = True
        Me.tb구분.Size = New System.Drawing.Size(114, 21)
        Me.tb구분.TabIndex = 57
        '
        'bt구분찾기
        '
        Me.bt구분찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt구분찾기.ForeColor = System.Drawing.Color.Black
        Me.bt구분찾기.Location = New System.Drawing.Point(418, 12)
        Me.bt구분찾기.Name = "bt구분찾기"
        Me.bt구분찾기.Size = New System.Drawing.Size(48, 28)
        Me.bt구분찾기.TabIndex = 56
        Me.bt구분찾기.TabStop = False
        Me.bt구분찾기.Text = "찾기"
        Me.bt구분찾기.UseVisualStyleBackColor = False
        '
        'cb특수업종
        '
        Me.cb특수업종.FormattingEnabled = True
        Me.cb특수업종.Location = New System.Drawing.Point(540, 16)
        Me.cb특수업종.Name = "cb특수업종"
        Me.cb특수업종.Size = New System.Drawing.Size(114, 20)
        Me.cb특수업종.TabIndex = 16
        '
        'tb관리코드
        '
        Me.tb관리코드.Location = New System.Drawing.Point(67, 16)
        Me.tb관리코드.Name = "tb관리코드"
        Me.tb관리코드.Size = New System.Drawing.Size(153, 21)
        Me.tb관리코드.TabIndex = 14
        '
        'tb거래처기타번호
        '
        Me.tb거래처기타번호.Location = New System.Drawing.Point(540, 45)
        Me.tb거래처기타번호.Name = "tb거래처기타번호"
        Me.tb거래처기타번호.Size = New System.Drawing.Size(114, 21)
        Me.tb거래처기타번호.TabIndex = 19
        '
        'tb거래처사업번호
        '
        Me.tb거래처사업번호.Location = New System.Drawing.Point(352, 45)
        Me.tb거래처사업번호.Name = "tb거래처사업번호"
        Me.tb거래처사업번호.Size = New System.Drawing.Size(114, 21)
        Me.tb거래처사업번호.TabIndex = 18
        '
        'nud웹주문수
        '
        Me.nud웹주문수.Location = New System.Drawing.Point(571, 74)
        Me.nud웹주문수.Name = "nud웹주문수"
        Me.nud웹주문수.Size = New System.Drawing.Size(75, 21)
        Me.nud웹주문수.TabIndex = 21
        Me.nud웹주문수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nud웹사용자수
        '
        Me.nud웹사용자수.Location = New System.Drawing.Point(410, 73)
        Me.nud웹사용자수.Name = "nud웹사용자수"
        Me.nud웹사용자수.Size = New System.Drawing.Size(80, 21)
        Me.nud웹사용자수.TabIndex = 21
        Me.nud웹사용자수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tb특수업종웹아이디
        '
        Me.tb특수업종웹아이디.Location = New System.Drawing.Point(67, 73)
        Me.tb특수업종웹아이디.Name = "tb특수업종웹아이디"
        Me.tb특수업종웹아이디.Size = New System.Drawing.Size(122, 21)
        Me.tb특수업종웹아이디.TabIndex = 20
        '
        'tb거래처상호
        '
        Me.tb거래처상호.Location = New System.Drawing.Point(67, 45)
        Me.tb거래처상호.Name = "tb거래처상호"
        Me.tb거래처상호.Size = New System.Drawing.Size(153, 21)
        Me.tb거래처상호.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(481, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "기타번호"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(235, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "사업번호"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(499, 76)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 12)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "웹주문수량"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "관리코드"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(332, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(67, 12)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "웹사용자수"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(481, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 12)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "특수업종"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 76)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "WEB ID"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(293, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "사업자번호"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "상호"
        '
        'tab등록해지수정
        '
        Me.tab등록해지수정.Controls.Add(Me.tp등록)
        Me.tab등록해지수정.Controls.Add(Me.tp해지)
        Me.tab등록해지수정.Controls.Add(Me.tp수정)
        Me.tab등록해지수정.Controls.Add(Me.tp차단)
        Me.tab등록해지수정.Location = New System.Drawing.Point(8, 409)
        Me.tab등록해지수정.Name = "tab등록해지수정"
        Me.tab등록해지수정.SelectedIndex = 0
        Me.tab등록해지수정.Size = New System.Drawing.Size(867, 256)
        Me.tab등록해지수정.TabIndex = 0
        '
        'tp등록
        '
        Me.tp등록.Controls.Add(Me.tb복구암호)
        Me.tp등록.Controls.Add(Me.Label36)
        Me.tp등록.Controls.Add(Me.rd고객복구)
        Me.tp등록.Controls.Add(Me.rd서버복구)
        Me.tp등록.Controls.Add(Me.grp서버복구)
        Me.tp등록.Controls.Add(Me.bt고객자료복구)
        Me.tp등록.Controls.Add(Me.bt신규등록실행)
        Me.tp등록.Controls.Add(Me.GrpDB등록)
        Me.tp등록.Controls.Add(Me.rdDB등록)
        Me.tp등록.Controls.Add(Me.rd신규)
        Me.tp등록.Location = New System.Drawing.Point(4, 22)
        Me.tp등록.Name = "tp등록"
        Me.tp등록.Padding = New System.Windows.Forms.Padding(3)
        Me.tp등록.Size = New System.Drawing.Size(859, 230)
        Me.tp등록.TabIndex = 0
        Me.tp등록.Text = "신규 및 고객DB복구"
        Me.tp등록.UseVisualStyleBackColor = True
        '
        'tb복구암호
        '
        Me.tb복구암호.Location = New System.Drawing.Point(78, 193)
        Me.tb복구암호.Name = "tb복구암호"
        Me.tb복구암호.Size = New System.Drawing.Size(80, 21)
        Me.tb복구암호.TabIndex = 15
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(19, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(53, 12)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "복구암호"
        '
        'rd고객복구
        '
        Me.rd고객복구.AutoSize = True
        Me.rd고객복구.Location = New System.Drawing.Point(99, 42)
        Me.rd고객복구.Name = "rd고객복구"
        Me.rd고객복구.Size = New System.Drawing.Size(71, 16)
        Me.rd고객복구.TabIndex = 13
        Me.rd고객복구.TabStop = True
        Me.rd고객복구.Text = "고객복구"
        Me.rd고객복구.UseVisualStyleBackColor = True
        '
        'rd서버복구
        '
        Me.rd서버복구.AutoSize = True
        Me.rd서버복구.Location = New System.Drawing.Point(19, 42)
        Me.rd서버복구.Name = "rd서버복구"
        Me.rd서버복구.Size = New System.Drawing.Size(71, 16)
        Me.rd서버복구.TabIndex = 12
        Me.rd서버복구.TabStop = True
        Me.rd서버복구.Text = "서버복구"
        Me.rd서버복구.UseVisualStyleBackColor = True
        '
        'grp서버복구
        '
        Me.grp서버복구.Controls.Add(Me.tb백업경로)
        Me.grp서버복구.Controls.Add(Me.bt서버목록조회)
        Me.grp서버복구.Controls.Add(Me.cb백업목록)
        Me.grp서버복구.Controls.Add(Me.bt복구실행)
        Me.grp서버복구.Location = New System.Drawing.Point(596, 18)
        Me.grp서버복구.Name = "grp서버복구"
        Me.grp서버복구.Size = New System.Drawing.Size(198, 196)
        Me.grp서버복구.TabIndex = 10
        Me.grp서버복구.TabStop = False
        Me.grp서버복구.Text = "서버 백업[장비] 목록"
        Me.grp서버복구.Visible = False
        '
        'tb백업경로
        '
        Me.tb백업경로.Enabled = False
        Me.tb백업경로.Location = New System.Drawing.Point(15, 83)
        Me.tb백업경로.Multiline = True
        Me.tb백업경로.Name = "tb백업경로"
        Me.tb백업경로.Size = New System.Drawing.Size(172, 40)
        Me.tb백업경로.TabIndex = 7
        Me.tb백업경로.Visible = False
        '
        'bt서버목록조회
        '
        Me.bt서버목록조회.Location = New System.Drawing.Point(41, 20)
        Me.bt서버목록조회.Name = "bt서버목록조회"
        Me.bt서버목록조회.Size = New System.Drawing.Size(124, 20)
        Me.bt서버목록조회.TabIndex = 4
        Me.bt서버목록조회.Text = "서버 목록 조회"
        Me.bt서버목록조회.UseVisualStyleBackColor = True
        '
        'cb백업목록
        '
        Me.cb백업목록.FormattingEnabled = True
        Me.cb백업목록.Location = New System.Drawing.Point(27, 51)
        Me.cb백업목록.Name = "cb백업목록"
        Me.cb백업목록.Size = New System.Drawing.Size(150, 20)
        Me.cb백업목록.TabIndex = 5
        Me.cb백업목록.Visible = False
        '
        'bt복구실행
        '
        Me.bt복구실행.Enabled = False
        Me.bt복구실행.Location = New System.Drawing.Point(50, 140)
        Me.bt복구실행.Name = "bt복구실행"
        Me.bt복구실행.Size = New System.Drawing.Size(95, 31)
        Me.bt복구실행.TabIndex = 6
        Me.bt복구실행.Text = "DB자료복구"
        Me.bt복구실행.UseVisualStyleBackColor = True
        Me.bt복구실행.Visible = False
        '
        'bt고객자료복구
        '
        Me.bt고객자료복구.Location = New System.Drawing.Point(19, 144)
        Me.bt고객자료복구.Name = "bt고객자료복구"
        Me.bt고객자료복구.Size = New System.Drawing.Size(114, 43)
        Me.bt고객자료복구.TabIndex = 4
        Me.bt고객자료복구.Text = "새로운 DB 생성"
        Me.bt고객자료복구.UseVisualStyleBackColor = True
        '
        'bt신규등록실행
        '
        Me.bt신규등록실행.Location = New System.Drawing.Point(19, 80)
        Me.bt신규등록실행.Name = "bt신규등록실행"
        Me.bt신규등록실행.Size = New System.Drawing.Size(114, 43)
        Me.bt신규등록실행.TabIndex = 2
        Me.bt신규등록실행.Text = "신규 환경생성"
        Me.bt신규등록실행.UseVisualStyleBackColor = True
        '
        'tp해지
        '
        Me.tp해지.Controls.Add(Me.lbl이메일주소)
        Me.tp해지.Controls.Add(Me.lb파일저장경로)
        Me.tp해지.Controls.Add(Me.bt파일저장실행)
        Me.tp해지.Controls.Add(Me.bt저장경로)
        Me.tp해지.Controls.Add(Me.bt메일전송)
        Me.tp해지.Controls.Add(Me.tbEmail)
        Me.tp해지.Controls.Add(Me.rd파일저장)
        Me.tp해지.Controls.Add(Me.rdEmail)
        Me.tp해지.Location = New System.Drawing.Point(4, 22)
        Me.tp해지.Name = "tp해지"
        Me.tp해지.Padding = New System.Windows.Forms.Padding(3)
        Me.tp해지.Size = New System.Drawing.Size(859, 230)
        Me.tp해지.TabIndex = 1
        Me.tp해지.Text = "사용해지"
        Me.tp해지.UseVisualStyleBackColor = True
        '
        'lbl이메일주소
        '
        Me.lbl이메일주소.AutoSize = True
        Me.lbl이메일주소.Location = New System.Drawing.Point(44, 63)
        Me.lbl이메일주소.Name = "lbl이메일주소"
        Me.lbl이메일주소.Size = New System.Drawing.Size(75, 12)
        Me.lbl이메일주소.TabIndex = 7
        Me.lbl이메일주소.Text = "이메일 주소"
        Me.lbl이메일주소.Visible = False
        '
        'lb파일저장경로
        '
        Me.lb파일저장경로.AutoSize = True
        Me.lb파일저장경로.Location = New System.Drawing.Point(257, 98)
        Me.lb파일저장경로.Name = "lb파일저장경로"
        Me.lb파일저장경로.Size = New System.Drawing.Size(77, 12)
        Me.lb파일저장경로.TabIndex = 6
        Me.lb파일저장경로.Text = "파일저장경로"
        Me.lb파일저장경로.Visible = False
        '
        'bt파일저장실행
        '
        Me.bt파일저장실행.Location = New System.Drawing.Point(259, 145)
        Me.bt파일저장실행.Name = "bt파일저장실행"
        Me.bt파일저장실행.Size = New System.Drawing.Size(95, 46)
        Me.bt파일저장실행.TabIndex = 2
        Me.bt파일저장실행.Text = "DB파일 저장"
        Me.bt파일저장실행.UseVisualStyleBackColor = True
        Me.bt파일저장실행.Visible = False
        '
        'bt저장경로
        '
        Me.bt저장경로.Location = New System.Drawing.Point(252, 61)
        Me.bt저장경로.Name = "bt저장경로"
        Me.bt저장경로.Size = New System.Drawing.Size(108, 27)
        Me.bt저장경로.TabIndex = 1
        Me.bt저장경로.Text = "DB저장 경로"
        Me.bt저장경로.UseVisualStyleBackColor = True
        Me.bt저장경로.Visible = False
        '
        'bt메일전송
        '
        Me.bt메일전송.Location = New System.Drawing.Point(41, 145)
        Me.bt메일전송.Name = "bt메일전송"
        Me.bt메일전송.Size = New System.Drawing.Size(93, 46)
        Me.bt메일전송.TabIndex = 2
        Me.bt메일전송.Text = "이메일 전송"
        Me.bt메일전송.UseVisualStyleBackColor = True
        Me.bt메일전송.Visible = False
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(29, 89)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(141, 21)
        Me.tbEmail.TabIndex = 1
        Me.tbEmail.Visible = False
        '
        'rd파일저장
        '
        Me.rd파일저장.AutoSize = True
        Me.rd파일저장.Checked = True
        Me.rd파일저장.Location = New System.Drawing.Point(252, 28)
        Me.rd파일저장.Name = "rd파일저장"
        Me.rd파일저장.Size = New System.Drawing.Size(138, 16)
        Me.rd파일저장.TabIndex = 0
        Me.rd파일저장.TabStop = True
        Me.rd파일저장.Text = "고객용 백업파일 생성"
        Me.rd파일저장.UseVisualStyleBackColor = True
        '
        'rdEmail
        '
        Me.rdEmail.AutoSize = True
        Me.rdEmail.Location = New System.Drawing.Point(29, 26)
        Me.rdEmail.Name = "rdEmail"
        Me.rdEmail.Size = New System.Drawing.Size(127, 16)
        Me.rdEmail.TabIndex = 0
        Me.rdEmail.Text = "이메일로 DB전송"
        Me.rdEmail.UseVisualStyleBackColor = True
        Me.rdEmail.Visible = False
        '
        'tp수정
        '
        Me.tp수정.Controls.Add(Me.GroupBox4)
        Me.tp수정.Controls.Add(Me.GroupBox1)
        Me.tp수정.Controls.Add(Me.btDB서버업데이트)
        Me.tp수정.Location = New System.Drawing.Point(4, 22)
        Me.tp수정.Name = "tp수정"
        Me.tp수정.Size = New System.Drawing.Size(859, 230)
        Me.tp수정.TabIndex = 2
        Me.tp수정.Text = "DB서버 재설정(수정)"
        Me.tp수정.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbPWD수정후)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.cbDB서버수정후)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.tbDB이름수정후)
        Me.GroupBox4.Controls.Add(Me.tbID수정후)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Location = New System.Drawing.Point(288, 18)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(184, 127)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "수정후 (DB설정정보)"
        '
        'tbPWD수정후
        '
        Me.tbPWD수정후.Location = New System.Drawing.Point(76, 95)
        Me.tbPWD수정후.Name = "tbPWD수정후"
        Me.tbPWD수정후.Size = New System.Drawing.Size(87, 21)
        Me.tbPWD수정후.TabIndex = 3
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(17, 44)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 12)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "DB 명칭"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 12)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "ID"
        '
        'cbDB서버수정후
        '
        Me.cbDB서버수정후.FormattingEnabled = True
        Me.cbDB서버수정후.Items.AddRange(New Object() {"", "123", "456"})
        Me.cbDB서버수정후.Location = New System.Drawing.Point(76, 15)
        Me.cbDB서버수정후.Name = "cbDB서버수정후"
        Me.cbDB서버수정후.Size = New System.Drawing.Size(87, 20)
        Me.cbDB서버수정후.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(31, 12)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "PWD"
        '
        'tbDB이름수정후
        '
        Me.tbDB이름수정후.Location = New System.Drawing.Point(76, 41)
        Me.tbDB이름수정후.Name = "tbDB이름수정후"
        Me.tbDB이름수정후.Size = New System.Drawing.Size(87, 21)
        Me.tbDB이름수정후.TabIndex = 1
        '
        'tbID수정후
        '
        Me.tbID수정후.Location = New System.Drawing.Point(76, 68)
        Me.tbID수정후.Name = "tbID수정후"
        Me.tbID수정후.Size = New System.Drawing.Size(87, 21)
        Me.tbID수정후.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 12)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "DB 서버"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbPWD수정전)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.cbDB서버수정전)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.tbDB이름수정전)
        Me.GroupBox1.Controls.Add(Me.tbID수정전)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Location = New System.Drawing.Point(52, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 127)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "수정전 (DB설정정보)"
        '
        'tbPWD수정전
        '
        Me.tbPWD수정전.Enabled = False
        Me.tbPWD수정전.Location = New System.Drawing.Point(76, 95)
        Me.tbPWD수정전.Name = "tbPWD수정전"
        Me.tbPWD수정전.Size = New System.Drawing.Size(87, 21)
        Me.tbPWD수정전.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(17, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 12)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "DB 명칭"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(20, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 12)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "ID"
        '
        'cbDB서버수정전
        '
        Me.cbDB서버수정전.Enabled = False
        Me.cbDB서버수정전.FormattingEnabled = True
        Me.cbDB서버수정전.Items.AddRange(New Object() {"", "123", "456"})
        Me.cbDB서버수정전.Location = New System.Drawing.Point(76, 15)
        Me.cbDB서버수정전.Name = "cbDB서버수정전"
        Me.cbDB서버수정전.Size = New System.Drawing.Size(87, 20)
        Me.cbDB서버수정전.TabIndex = 8
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 12)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "PWD"
        '
        'tbDB이름수정전
        '
        Me.tbDB이름수정전.Enabled = False
        Me.tbDB이름수정전.Location = New System.Drawing.Point(76, 41)
        Me.tbDB이름수정전.Name = "tbDB이름수정전"
        Me.tbDB이름수정전.Size = New System.Drawing.Size(87, 21)
        Me.tbDB이름수정전.TabIndex = 1
        '
        'tbID수정전
        '
        Me.tbID수정전.Enabled = False
        Me.tbID수정전.Location = New System.Drawing.Point(76, 68)
        Me.tbID수정전.Name = "tbID수정전"
        Me.tbID수정전.Size = New System.Drawing.Size(87, 21)
        Me.tbID수정전.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(17, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 12)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "DB 서버"
        '
        'btDB서버업데이트
        '
        Me.btDB서버업데이트.Location = New System.Drawing.Point(157, 160)
        Me.btDB서버업데이트.Name = "btDB서버업데이트"
        Me.btDB서버업데이트.Size = New System.Drawing.Size(222, 40)
        Me.btDB서버업데이트.TabIndex = 5
        Me.btDB서버업데이트.Text = "DB서버 설정 업데이트"
        Me.btDB서버업데이트.UseVisualStyleBackColor = True
        '
        'tp차단
        '
        Me.tp차단.Controls.Add(Me.bt차단해지)
        Me.tp차단.Controls.Add(Me.bt오프라인)
        Me.tp차단.Controls.Add(Me.lb상태값)
        Me.tp차단.Controls.Add(Me.btn상태확인)
        Me.tp차단.Location = New System.Drawing.Point(4, 22)
        Me.tp차단.Name = "tp차단"
        Me.tp차단.Size = New System.Drawing.Size(859, 230)
        Me.tp차단.TabIndex = 3
        Me.tp차단.Text = "서버 동기화 설정(안내)"
        Me.tp차단.UseVisualStyleBackColor = True
        '
        'bt차단해지
        '
        Me.bt차단해지.Location = New System.Drawing.Point(282, 115)
        Me.bt차단해지.Name = "bt차단해지"
        Me.bt차단해지.Size = New System.Drawing.Size(145, 28)
        Me.bt차단해지.TabIndex = 2
        Me.bt차단해지.Text = "서버제한해지(확인필요)"
        Me.bt차단해지.UseVisualStyleBackColor = True
        Me.bt차단해지.Visible = False
        '
        'bt오프라인
        '
        Me.bt오프라인.Location = New System.Drawing.Point(73, 115)
        Me.bt오프라인.Name = "bt오프라인"
        Me.bt오프라인.Size = New System.Drawing.Size(145, 28)
        Me.bt오프라인.TabIndex = 2
        Me.bt오프라인.Text = "점검모드 ON/ 서버차단"
        Me.bt오프라인.UseVisualStyleBackColor = True
        Me.bt오프라인.Visible = False
        '
        'lb상태값
        '
        Me.lb상태값.AutoSize = True
        Me.lb상태값.Location = New System.Drawing.Point(243, 45)
        Me.lb상태값.Name = "lb상태값"
        Me.lb상태값.Size = New System.Drawing.Size(29, 12)
        Me.lb상태값.TabIndex = 1
        Me.lb상태값.Text = "상태"
        '
        'btn상태확인
        '
        Me.btn상태확인.Location = New System.Drawing.Point(58, 38)
        Me.btn상태확인.Name = "btn상태확인"
        Me.btn상태확인.Size = New System.Drawing.Size(166, 26)
        Me.btn상태확인.TabIndex = 0
        Me.btn상태확인.Text = "현재 사용(제한)가능 상태확인"
        Me.btn상태확인.UseVisualStyleBackColor = True
        '
        'lb테이블
        '
        Me.lb테이블.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb테이블.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb테이블.ForeColor = System.Drawing.Color.Blue
        Me.lb테이블.Location = New System.Drawing.Point(9, 681)
        Me.lb테이블.Name = "lb테이블"
        Me.lb테이블.Size = New System.Drawing.Size(305, 17)
        Me.lb테이블.TabIndex = 41
        Me.lb테이블.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pbarSUB
        '
        Me.pbarSUB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbarSUB.Location = New System.Drawing.Point(12, 724)
        Me.pbarSUB.Name = "pbarSUB"
        Me.pbarSUB.Size = New System.Drawing.Size(875, 17)
        Me.pbarSUB.TabIndex = 40
        '
        'lb퍼센트
        '
        Me.lb퍼센트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb퍼센트.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb퍼센트.ForeColor = System.Drawing.Color.Blue
        Me.lb퍼센트.Location = New System.Drawing.Point(581, 701)
        Me.lb퍼센트.Name = "lb퍼센트"
        Me.lb퍼센트.Size = New System.Drawing.Size(72, 17)
        Me.lb퍼센트.TabIndex = 39
        Me.lb퍼센트.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'pBar
        '
        Me.pBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pBar.Location = New System.Drawing.Point(12, 701)
        Me.pBar.Name = "pBar"
        Me.pBar.Size = New System.Drawing.Size(875, 17)
        Me.pBar.TabIndex = 38
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CDUnZipNET.DUZACTION.UNZIPDUZ_UNKNOWN
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = VelnoLia.CDUnZipNET.UNZIPRESPONSE.UNZIPRESPONSE_OK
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
        Me.CdUnZipNET1.UnzipSubOptions = VelnoLia.CDUnZipNET.UNZIPSUBOPTION.UNZIPSUB_OPTION_UNKNOWN
        Me.CdUnZipNET1.UnzipSubOptions2 = VelnoLia.CDUnZipNET.UNZIPSUBOPTION2.UNZIP2SUBOPTION_UNKNOWN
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
        'CdZipNET1
        '
        Me.CdZipNET1.ActionDZ = CDZipNET.DZACTION.ZIPDZ_UNKNOWN
        Me.CdZipNET1.AddCommentFlag = False
        Me.CdZipNET1.AfterDateFlag = False
        Me.CdZipNET1.AllQuiet = False
        Me.CdZipNET1.BackgroundProcessFlag = True
        Me.CdZipNET1.Comment = ""
        Me.CdZipNET1.CompressionFactor = 5
        Me.CdZipNET1.ConvertLFToCRLFFlag = False
        Me.CdZipNET1.Date = ""
        Me.CdZipNET1.DeleteOriginalFlag = False
        Me.CdZipNET1.DiagnosticFlag = False
        Me.CdZipNET1.DontCompressTheseSuffixesFlag = False
        Me.CdZipNET1.DosifyFlag = False
        Me.CdZipNET1.EncryptCode = ""
        Me.CdZipNET1.EncryptFlag = False
        Me.CdZipNET1.ErrorCode = VelnoLia.CDZipNET.ZIPRESPONSE.ZIPRESPONSE_OK
        Me.CdZipNET1.ExcludeFollowing = ""
        Me.CdZipNET1.ExcludeFollowingFlag = False
        Me.CdZipNET1.ExtProgTitle = ""
        Me.CdZipNET1.FileSizeArray = Nothing
        Me.CdZipNET1.FixFlag = False
        Me.CdZipNET1.FixHarderFlag = False
        Me.CdZipNET1.GrowExistingFlag = False
        Me.CdZipNET1.IncludeFollowing = ""
        Me.CdZipNET1.IncludeOnlyFollowingFlag = False
        Me.CdZipNET1.IncludeSysandHiddenFlag = False
        Me.CdZipNET1.IncludeVolumeFlag = False
        Me.CdZipNET1.ItemList = ""
        Me.CdZipNET1.LargeZIPFilesFlag = False
        Me.CdZipNET1.MajorStatusFlag = False
        Me.CdZipNET1.MemoryBlock = Nothing
        Me.CdZipNET1.MemoryBlockSize = 0
        Me.CdZipNET1.MemoryBlockSizeH = 0
        Me.CdZipNET1.MessageCallbackFlag = False
        Me.CdZipNET1.MinorStatusFlag = False
        Me.CdZipNET1.MultiVolumeControl = VelnoLia.CDZipNET.MULTIVOLCONTROL.MULTIVOLUmbrella
        Me.CdZipNET1.NoDirectoryEntriesFlag = False
        Me.CdZipNET1.NoDirectoryNamesFlag = False
        Me.CdZipNET1.OldAsLatestFlag = False
        Me.CdZipNET1.PathForTempFlag = False
        Me.CdZipNET1.QuietFlag = False
        Me.CdZipNET1.RecurseFlag = False
        Me.CdZipNET1.RenameCallbackFlag = False
        Me.CdZipNET1.StoreSuffixes = ""
        Me.CdZipNET1.TempPath = ""
        Me.CdZipNET1.UseEncodedBinary = False
        Me.CdZipNET1.WaitSeconds = 0
        Me.CdZipNET1.ZIPFile = ""
        Me.CdZipNET1.ZIPString = ""
        Me.CdZipNET1.ZipSubOptions = VelnoLia.CDZipNET.ZIPSUBOPTION.ZIPSUB_OPTION_UNKNOWN
        Me.CdZipNET1.ZipSubOptions2 = VelnoLia.CDZipNET.ZIPSUBOPTION2.ZIP2SUBOPTION_UNKNOWN
        '
        'tmBar
        '
        Me.tmBar.Interval = 500
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 600000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'DB등록
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 751)
        Me.Controls.Add(Me.lb테이블)
        Me.Controls.Add(Me.pbarSUB)
        Me.Controls.Add(Me.lb퍼센트)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.tab등록해지수정)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "DB등록"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "서비스 및 Db관리 NEW.26"
        Me.GrpDB등록.ResumeLayout(False)
        Me.GrpDB등록.PerformLayout()
        Me.grp로컬SQL경로.ResumeLayout(False)
        Me.grp로컬SQL경로.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gbWEBID정보.ResumeLayout(False)
        Me.gbWEBID정보.PerformLayout()
        Me.gbDB호스팅정보.ResumeLayout(False)
        Me.gbDB호스팅정보.PerformLayout()
        CType(Me.nud호스팅사용자수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb거래처정보.ResumeLayout(False)
        Me.gb거래처정보.PerformLayout()
        CType(Me.nud웹주문수, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud웹사용자수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab등록해지수정.ResumeLayout(False)
        Me.tp등록.ResumeLayout(False)
        Me.tp등록.PerformLayout()
        Me.grp서버복구.ResumeLayout(False)
        Me.grp서버복구.PerformLayout()
        Me.tp해지.ResumeLayout(False)
        Me.tp해지.PerformLayout()
        Me.tp수정.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tp차단.ResumeLayout(False)
        Me.tp차단.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
