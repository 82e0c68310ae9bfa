Partial Public Class TIOSHEET
    Inherits System.Windows.Forms.Form

    'NOTE: Windows Form 디자이너에 필요합니다.
    '디자이너를 사용하여 수정하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TIOSHEET))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.dt날짜 = New System.Windows.Forms.DateTimePicker()
        Me.bt거래일자 = New System.Windows.Forms.Button()
        Me.bt입력구분 = New System.Windows.Forms.Button()
        Me.cb입력구분 = New System.Windows.Forms.ComboBox()
        Me.bt신규 = New System.Windows.Forms.Button()
        Me.UpDownNO = New System.Windows.Forms.NumericUpDown()
        Me.bt찾기 = New System.Windows.Forms.Button()
        Me.bt상호 = New System.Windows.Forms.Button()
        Me.bt지판 = New System.Windows.Forms.Button()
        Me.bt사원 = New System.Windows.Forms.Button()
        Me.tb사원 = New System.Windows.Forms.TextBox()
        Me.tb상호 = New System.Windows.Forms.TextBox()
        Me.tb지판 = New System.Windows.Forms.TextBox()
        Me.lb전화 = New System.Windows.Forms.Label()
        Me.lb주소 = New System.Windows.Forms.Label()
        Me.bt불러오기 = New System.Windows.Forms.Button()
        Me.ctm빈줄삽입 = New System.Windows.Forms.MenuItem()
        Me.ctm단가재처리 = New System.Windows.Forms.MenuItem()
        Me.ctm단가재처리전체 = New System.Windows.Forms.MenuItem()
        Me.ctm단가재처리선택 = New System.Windows.Forms.MenuItem()
        Me.ctm단가재처리선택임의단가 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm삭제전체 = New System.Windows.Forms.MenuItem()
        Me.ctm삭제 = New System.Windows.Forms.MenuItem()
        Me.ctm삭제처음부터 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm복사읽기전체 = New System.Windows.Forms.MenuItem()
        Me.ctm복사읽기 = New System.Windows.Forms.MenuItem()
        Me.ctm복사읽기처음부터 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.ctm잘라내기전체 = New System.Windows.Forms.MenuItem()
        Me.ctm잘라내기선택 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ctm복사쓰기뒤 = New System.Windows.Forms.MenuItem()
        Me.ctm복사쓰기앞 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.ctm화일쓰기 = New System.Windows.Forms.MenuItem()
        Me.ctm화일읽기 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.ctm다시읽기 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.ctm리스트취소 = New System.Windows.Forms.MenuItem()
        Me.ct조회 = New System.Windows.Forms.ContextMenu()
        Me.ctm전표내품명검색 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처최근거래로입력 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처품목최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm대체거래처최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm대체거래처품목최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm연간거래현황 = New System.Windows.Forms.MenuItem()
        Me.ctm연간거래현황대체 = New System.Windows.Forms.MenuItem()
        Me.ctm입력시각조회 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem()
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem()
        Me.ctm대체거래처원장 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처조회 = New System.Windows.Forms.MenuItem()
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem()
        Me.ctmLOT조회 = New System.Windows.Forms.MenuItem()
        Me.ctm대체거래처조회 = New System.Windows.Forms.MenuItem()
        Me.ctm사원조회 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처수정 = New System.Windows.Forms.MenuItem()
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem()
        Me.ctm대체거래처수정 = New System.Windows.Forms.MenuItem()
        Me.ctm사원수정 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.ctm계좌조회 = New System.Windows.Forms.MenuItem()
        Me.ctm실시간모든계좌조회 = New System.Windows.Forms.MenuItem()
        Me.ctm카드내역조회 = New System.Windows.Forms.MenuItem()
        Me.ctmDrTAX = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.ctmSMS거래처 = New System.Windows.Forms.MenuItem()
        Me.ctmSMS대체거래처 = New System.Windows.Forms.MenuItem()
        Me.ctmSMS영업 = New System.Windows.Forms.MenuItem()
        Me.ctm팩스요금 = New System.Windows.Forms.MenuItem()
        Me.ctm최근이메일발송내역조회 = New System.Windows.Forms.MenuItem()
        Me.ctm기타직원용 = New System.Windows.Forms.MenuItem()
        Me.ctm용지승인 = New System.Windows.Forms.MenuItem()
        Me.ctm기타승인 = New System.Windows.Forms.MenuItem()
        Me.ctm임시사용승인 = New System.Windows.Forms.MenuItem()
        Me.ctm패스워드해제 = New System.Windows.Forms.MenuItem()
        Me.ctm최근거래취소 = New System.Windows.Forms.MenuItem()
        Me.ct기타 = New System.Windows.Forms.ContextMenu()
        Me.ctm발수신변경 = New System.Windows.Forms.MenuItem()
        Me.ctm영업란입력 = New System.Windows.Forms.MenuItem()
        Me.ctm영업란대표입력 = New System.Windows.Forms.MenuItem()
        Me.ctm영업란라인별입력 = New System.Windows.Forms.MenuItem()
        Me.ctm영업란고정 = New System.Windows.Forms.MenuItem()
        Me.ctm지점고정 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.ctm규격검색 = New System.Windows.Forms.MenuItem()
        Me.ctm단위란환경 = New System.Windows.Forms.MenuItem()
        Me.ctm단위1 = New System.Windows.Forms.MenuItem()
        Me.ctm단위2 = New System.Windows.Forms.MenuItem()
        Me.ctm단위3 = New System.Windows.Forms.MenuItem()
        Me.ctm단위란양식변경 = New System.Windows.Forms.MenuItem()
        Me.ctm수량입력 = New System.Windows.Forms.MenuItem()
        Me.ctm단가입력 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경1 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경2 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경3 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경4 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경5 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경6 = New System.Windows.Forms.MenuItem()
        Me.ctm금액환경7 = New System.Windows.Forms.MenuItem()
        Me.ctm부가세입력 = New System.Windows.Forms.MenuItem()
        Me.ctm비고환경 = New System.Windows.Forms.MenuItem()
        Me.ctm비고환경0 = New System.Windows.Forms.MenuItem()
        Me.ctm비고환경1 = New System.Windows.Forms.MenuItem()
        Me.ctm비고환경2 = New System.Windows.Forms.MenuItem()
        Me.ctm수량2입력 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.ctm전체찾기 = New System.Windows.Forms.MenuItem()
        Me.ctm최근거래일 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.ctm셋트판매 = New System.Windows.Forms.MenuItem()
        Me.ctm주문내역 = New System.Windows.Forms.MenuItem()
        Me.ctm경상손익전표입력 = New System.Windows.Forms.MenuItem()
        Me.ctm매입전표자동생성 = New System.Windows.Forms.MenuItem()
        Me.ctm경영박사온라인주문서_직원용 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.ctm단가처리법 = New System.Windows.Forms.MenuItem()
        Me.ctm폰트 = New System.Windows.Forms.MenuItem()
        Me.ctm초기설정복원 = New System.Windows.Forms.MenuItem()
        Me.ctm공급자등록 = New System.Windows.Forms.MenuItem()
        Me.ctm견적서로인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm거래표출력조건창 = New System.Windows.Forms.MenuItem()
        Me.ctm공거래표인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm원격프린트로인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm운송장인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm제품라벨일괄 = New System.Windows.Forms.MenuItem()
        Me.ctm달력폭고정 = New System.Windows.Forms.MenuItem()
        Me.ctm서명조회 = New System.Windows.Forms.MenuItem()
        Me.ctm핸디구분선 = New System.Windows.Forms.MenuItem()
        Me.ctm핸디터미널수신 = New System.Windows.Forms.MenuItem()
        Me.ctm핸디터미널변환 = New System.Windows.Forms.MenuItem()
        Me.ctm전표입력환경 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.ctm기타취소 = New System.Windows.Forms.MenuItem()
        Me.ct리스트 = New System.Windows.Forms.ContextMenu()
        Me.ctm단가재계산할인율 = New System.Windows.Forms.MenuItem()
        Me.ctm발수주강제완료처리 = New System.Windows.Forms.MenuItem()
        Me.ctm복사쓰기반품처리 = New System.Windows.Forms.MenuItem()
        Me.lb최근거래 = New System.Windows.Forms.Label()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bt과거품목검색이력 = New System.Windows.Forms.Button()
        Me.bt송장번호 = New System.Windows.Forms.Button()
        Me.tb송장 = New System.Windows.Forms.TextBox()
        Me.dt납품예정일 = New System.Windows.Forms.DateTimePicker()
        Me.bt주문찾기 = New System.Windows.Forms.Button()
        Me.lb납품예정일 = New System.Windows.Forms.Label()
        Me.bt품목 = New System.Windows.Forms.Button()
        Me.bt비고1 = New System.Windows.Forms.Button()
        Me.tb비고1 = New System.Windows.Forms.TextBox()
        Me.bt비고2 = New System.Windows.Forms.Button()
        Me.tb비고2 = New System.Windows.Forms.TextBox()
        Me.tb주문번호 = New System.Windows.Forms.TextBox()
        Me.lb총수량합계 = New System.Windows.Forms.Label()
        Me.lb총무게 = New System.Windows.Forms.Label()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb상호 = New System.Windows.Forms.Label()
        Me.lb사원 = New System.Windows.Forms.Label()
        Me.lb지판 = New System.Windows.Forms.Label()
        Me.ct할인부가 = New System.Windows.Forms.ContextMenu()
        Me.ctm할인액입력 = New System.Windows.Forms.MenuItem()
        Me.ctm부가세 = New System.Windows.Forms.MenuItem()
        Me.Up날짜 = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt상세설명 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.bt어제 = New System.Windows.Forms.Button()
        Me.bt내일 = New System.Windows.Forms.Button()
        Me.bt다음달 = New System.Windows.Forms.Button()
        Me.bt전월 = New System.Windows.Forms.Button()
        Me.bt거래처비고제목 = New System.Windows.Forms.Button()
        Me.lb전잔액값 = New System.Windows.Forms.Label()
        Me.lb부가세값 = New System.Windows.Forms.Label()
        Me.lb입금액값 = New System.Windows.Forms.Label()
        Me.lb출고액값 = New System.Windows.Forms.Label()
        Me.lb잔액값 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lb합계금액값 = New System.Windows.Forms.Label()
        Me.lb거래처비고 = New System.Windows.Forms.Label()
        Me.lb전화제목 = New System.Windows.Forms.Button()
        Me.lb주소제목 = New System.Windows.Forms.Button()
        Me.lb전잔액 = New System.Windows.Forms.Button()
        Me.lb출고액 = New System.Windows.Forms.Button()
        Me.lb부가세 = New System.Windows.Forms.Button()
        Me.lb합계금 = New System.Windows.Forms.Button()
        Me.lb입금액 = New System.Windows.Forms.Button()
        Me.lb잔액 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.bt거래표 = New System.Windows.Forms.ToolStripButton()
        Me.bt세금서 = New System.Windows.Forms.ToolStripButton()
        Me.bt할인 = New System.Windows.Forms.ToolStripButton()
        Me.bt부가세 = New System.Windows.Forms.ToolStripButton()
        Me.bt입출금 = New System.Windows.Forms.ToolStripButton()
        Me.bt삭제 = New System.Windows.Forms.ToolStripButton()
        Me.bt조회 = New System.Windows.Forms.ToolStripButton()
        Me.bt기타 = New System.Windows.Forms.ToolStripButton()
        Me.bt셋트판매 = New System.Windows.Forms.ToolStripButton()
        Me.bt저장 = New System.Windows.Forms.ToolStripButton()
        Me.bt종료 = New System.Windows.Forms.ToolStripButton()
        Me.bt되돌리기 = New System.Windows.Forms.ToolStripButton()
        Me.ts핫키안내 = New System.Windows.Forms.ToolStripLabel()
        Me.Fp달력 = New FarPoint.Win.Spread.FpSpread()
        Me.Fps달력 = New FarPoint.Win.Spread.SheetView()
        Me.ct최근품목검색열 = New System.Windows.Forms.ContextMenu()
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
        Me.pn전표내품명검색 = New System.Windows.Forms.Panel()
        Me.bt전표내품명검색종료 = New System.Windows.Forms.Button()
        Me.bt전표내품명검색반복 = New System.Windows.Forms.Button()
        Me.bt전표내품명검색 = New System.Windows.Forms.Button()
        Me.tb전표내품명검색 = New System.Windows.Forms.TextBox()
        Me.lb메시지 = New System.Windows.Forms.Label()
        Me.pn달력 = New System.Windows.Forms.Panel()
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Up날짜, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn전표내품명검색.SuspendLayout()
        Me.pn달력.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt날짜
        '
        Me.dt날짜.CalendarFont = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336184), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt날짜.CustomFormat = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336192)
        Me.dt날짜.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336226), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt날짜.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt날짜.Location = New System.Drawing.Point(65, 8)
        Me.dt날짜.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336242)
        Me.dt날짜.ShowUpDown = True
        Me.dt날짜.Size = New System.Drawing.Size(133, 27)
        Me.dt날짜.TabIndex = 5
        '
        'bt거래일자
        '
        Me.bt거래일자.BackColor = System.Drawing.Color.Transparent
        Me.bt거래일자.Location = New System.Drawing.Point(7, 8)
        Me.bt거래일자.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336254)
        Me.bt거래일자.Size = New System.Drawing.Size(53, 25)
        Me.bt거래일자.TabIndex = 7
        Me.bt거래일자.TabStop = False
        Me.bt거래일자.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336270)
        Me.bt거래일자.UseVisualStyleBackColor = False
        '
        'bt입력구분
        '
        Me.bt입력구분.BackColor = System.Drawing.Color.Chartreuse
        Me.bt입력구분.Location = New System.Drawing.Point(7, 39)
        Me.bt입력구분.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336278)
        Me.bt입력구분.Size = New System.Drawing.Size(53, 25)
        Me.bt입력구분.TabIndex = 8
        Me.bt입력구분.TabStop = False
        Me.bt입력구분.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336294)
        Me.bt입력구분.UseVisualStyleBackColor = False
        '
        'cb입력구분
        '
        Me.cb입력구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입력구분.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336302), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb입력구분.Location = New System.Drawing.Point(65, 40)
        Me.cb입력구분.MaxDropDownItems = 30
        Me.cb입력구분.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336310)
        Me.cb입력구분.Size = New System.Drawing.Size(133, 24)
        Me.cb입력구분.TabIndex = 6
        '
        'bt신규
        '
        Me.bt신규.BackColor = System.Drawing.Color.Transparent
        Me.bt신규.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336326)), System.Drawing.Image)
        Me.bt신규.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt신규.Location = New System.Drawing.Point(202, 8)
        Me.bt신규.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336350)
        Me.bt신규.Size = New System.Drawing.Size(54, 27)
        Me.bt신규.TabIndex = 10
        Me.bt신규.TabStop = False
        Me.bt신규.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336362)
        Me.ToolTip1.SetToolTip(Me.bt신규, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336378))
        Me.bt신규.UseVisualStyleBackColor = False
        '
        'UpDownNO
        '
        Me.UpDownNO.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336392), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownNO.Location = New System.Drawing.Point(258, 9)
        Me.UpDownNO.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.UpDownNO.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownNO.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336408)
        Me.UpDownNO.Size = New System.Drawing.Size(69, 26)
        Me.UpDownNO.TabIndex = 4
        Me.UpDownNO.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt찾기
        '
        Me.bt찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt찾기.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336428)), System.Drawing.Image)
        Me.bt찾기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt찾기.Location = New System.Drawing.Point(202, 69)
        Me.bt찾기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336452)
        Me.bt찾기.Size = New System.Drawing.Size(125, 27)
        Me.bt찾기.TabIndex = 12
        Me.bt찾기.TabStop = False
        Me.bt찾기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336464)
        Me.bt찾기.UseVisualStyleBackColor = False
        '
        'bt상호
        '
        Me.bt상호.BackColor = System.Drawing.Color.Transparent
        Me.bt상호.Location = New System.Drawing.Point(333, 8)
        Me.bt상호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336492)
        Me.bt상호.Size = New System.Drawing.Size(45, 27)
        Me.bt상호.TabIndex = 13
        Me.bt상호.TabStop = False
        Me.bt상호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336504)
        Me.bt상호.UseVisualStyleBackColor = False
        '
        'bt지판
        '
        Me.bt지판.BackColor = System.Drawing.Color.Transparent
        Me.bt지판.Location = New System.Drawing.Point(333, 39)
        Me.bt지판.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336512)
        Me.bt지판.Size = New System.Drawing.Size(45, 27)
        Me.bt지판.TabIndex = 14
        Me.bt지판.TabStop = False
        Me.bt지판.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336524)
        Me.bt지판.UseVisualStyleBackColor = False
        '
        'bt사원
        '
        Me.bt사원.BackColor = System.Drawing.Color.Transparent
        Me.bt사원.Location = New System.Drawing.Point(333, 69)
        Me.bt사원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336532)
        Me.bt사원.Size = New System.Drawing.Size(45, 27)
        Me.bt사원.TabIndex = 15
        Me.bt사원.TabStop = False
        Me.bt사원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336544)
        Me.bt사원.UseVisualStyleBackColor = False
        '
        'tb사원
        '
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(382, 72)
        Me.tb사원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336552)
        Me.tb사원.Size = New System.Drawing.Size(181, 21)
        Me.tb사원.TabIndex = 2
        '
        'tb상호
        '
        Me.tb상호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb상호.Location = New System.Drawing.Point(382, 10)
        Me.tb상호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336564)
        Me.tb상호.Size = New System.Drawing.Size(181, 21)
        Me.tb상호.TabIndex = 0
        '
        'tb지판
        '
        Me.tb지판.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb지판.Location = New System.Drawing.Point(382, 41)
        Me.tb지판.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336576)
        Me.tb지판.Size = New System.Drawing.Size(181, 21)
        Me.tb지판.TabIndex = 1
        '
        'lb전화
        '
        Me.lb전화.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb전화.Location = New System.Drawing.Point(65, 101)
        Me.lb전화.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336588)
        Me.lb전화.Size = New System.Drawing.Size(497, 29)
        Me.lb전화.TabIndex = 32
        Me.lb전화.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb주소
        '
        Me.lb주소.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb주소.Location = New System.Drawing.Point(65, 133)
        Me.lb주소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336600)
        Me.lb주소.Size = New System.Drawing.Size(497, 28)
        Me.lb주소.TabIndex = 31
        Me.lb주소.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt불러오기
        '
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336612)), System.Drawing.Image)
        Me.bt불러오기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt불러오기.Location = New System.Drawing.Point(202, 39)
        Me.bt불러오기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336640)
        Me.bt불러오기.Size = New System.Drawing.Size(125, 27)
        Me.bt불러오기.TabIndex = 33
        Me.bt불러오기.TabStop = False
        Me.bt불러오기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336656)
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'ctm빈줄삽입
        '
        Me.ctm빈줄삽입.Index = 0
        Me.ctm빈줄삽입.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336684)
        '
        'ctm단가재처리
        '
        Me.ctm단가재처리.Index = 1
        Me.ctm단가재처리.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm단가재처리전체, Me.ctm단가재처리선택, Me.ctm단가재처리선택임의단가})
        Me.ctm단가재처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336706)
        '
        'ctm단가재처리전체
        '
        Me.ctm단가재처리전체.Index = 0
        Me.ctm단가재처리전체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336722)
        '
        'ctm단가재처리선택
        '
        Me.ctm단가재처리선택.Index = 1
        Me.ctm단가재처리선택.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336734)
        '
        'ctm단가재처리선택임의단가
        '
        Me.ctm단가재처리선택임의단가.Index = 2
        Me.ctm단가재처리선택임의단가.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336754)
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336776)
        '
        'ctm삭제전체
        '
        Me.ctm삭제전체.Index = 5
        Me.ctm삭제전체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336782)
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 6
        Me.ctm삭제.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336798)
        '
        'ctm삭제처음부터
        '
        Me.ctm삭제처음부터.Index = 7
        Me.ctm삭제처음부터.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336818)
        Me.ctm삭제처음부터.Visible = False
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336842)
        '
        'ctm복사읽기전체
        '
        Me.ctm복사읽기전체.Index = 9
        Me.ctm복사읽기전체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336848)
        '
        'ctm복사읽기
        '
        Me.ctm복사읽기.Index = 10
        Me.ctm복사읽기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336870)
        '
        'ctm복사읽기처음부터
        '
        Me.ctm복사읽기처음부터.Index = 11
        Me.ctm복사읽기처음부터.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336896)
        Me.ctm복사읽기처음부터.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 12
        Me.MenuItem4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336926)
        '
        'ctm잘라내기전체
        '
        Me.ctm잘라내기전체.Index = 13
        Me.ctm잘라내기전체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336932)
        '
        'ctm잘라내기선택
        '
        Me.ctm잘라내기선택.Index = 14
        Me.ctm잘라내기선택.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336954)
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 15
        Me.MenuItem3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336980)
        '
        'ctm복사쓰기뒤
        '
        Me.ctm복사쓰기뒤.Index = 16
        Me.ctm복사쓰기뒤.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3336986)
        '
        'ctm복사쓰기앞
        '
        Me.ctm복사쓰기앞.Index = 17
        Me.ctm복사쓰기앞.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337010)
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 19
        Me.MenuItem14.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337036)
        '
        'ctm화일쓰기
        '
        Me.ctm화일쓰기.Index = 20
        Me.ctm화일쓰기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337042)
        '
        'ctm화일읽기
        '
        Me.ctm화일읽기.Index = 21
        Me.ctm화일읽기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337058)
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 22
        Me.MenuItem10.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337076)
        '
        'ctm다시읽기
        '
        Me.ctm다시읽기.Index = 23
        Me.ctm다시읽기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337082)
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 24
        Me.MenuItem5.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337108)
        '
        'ctm리스트취소
        '
        Me.ctm리스트취소.Index = 25
        Me.ctm리스트취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337114)
        '
        'ct조회
        '
        Me.ct조회.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm전표내품명검색, Me.MenuItem19, Me.ctm거래처최근거래로입력, Me.ctm거래처최근거래, Me.ctm품목최근거래, Me.ctm거래처품목최근거래, Me.ctm대체거래처최근거래, Me.ctm대체거래처품목최근거래, Me.ctm연간거래현황, Me.ctm연간거래현황대체, Me.ctm입력시각조회, Me.MenuItem7, Me.ctm거래처원장, Me.ctm품목원장, Me.ctm대체거래처원장, Me.MenuItem6, Me.ctm거래처조회, Me.ctm품목조회, Me.ctmLOT조회, Me.ctm대체거래처조회, Me.ctm사원조회, Me.MenuItem8, Me.ctm거래처수정, Me.ctm품목수정, Me.ctm대체거래처수정, Me.ctm사원수정, Me.MenuItem9, Me.ctm계좌조회, Me.ctm실시간모든계좌조회, Me.ctm카드내역조회, Me.ctmDrTAX, Me.MenuItem17, Me.ctm팩스요금, Me.ctm최근이메일발송내역조회, Me.ctm기타직원용, Me.ctm최근거래취소})
        '
        'ctm전표내품명검색
        '
        Me.ctm전표내품명검색.Index = 0
        Me.ctm전표내품명검색.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337130)
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337150)
        '
        'ctm거래처최근거래로입력
        '
        Me.ctm거래처최근거래로입력.Index = 2
        Me.ctm거래처최근거래로입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337156)
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 3
        Me.ctm거래처최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337184)
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 4
        Me.ctm품목최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337204)
        '
        'ctm거래처품목최근거래
        '
        Me.ctm거래처품목최근거래.Index = 5
        Me.ctm거래처품목최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337222)
        '
        'ctm대체거래처최근거래
        '
        Me.ctm대체거래처최근거래.Index = 6
        Me.ctm대체거래처최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337248)
        '
        'ctm대체거래처품목최근거래
        '
        Me.ctm대체거래처품목최근거래.Index = 7
        Me.ctm대체거래처품목최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337272)
        '
        'ctm연간거래현황
        '
        Me.ctm연간거래현황.Index = 8
        Me.ctm연간거래현황.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337302)
        '
        'ctm연간거래현황대체
        '
        Me.ctm연간거래현황대체.Index = 9
        Me.ctm연간거래현황대체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337318)
        '
        'ctm입력시각조회
        '
        Me.ctm입력시각조회.Index = 10
        Me.ctm입력시각조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337342)
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 11
        Me.MenuItem7.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337358)
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 12
        Me.ctm거래처원장.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337364)
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 13
        Me.ctm품목원장.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337380)
        '
        'ctm대체거래처원장
        '
        Me.ctm대체거래처원장.Index = 14
        Me.ctm대체거래처원장.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337398)
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 15
        Me.MenuItem6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337418)
        '
        'ctm거래처조회
        '
        Me.ctm거래처조회.Index = 16
        Me.ctm거래처조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337424)
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 17
        Me.ctm품목조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337440)
        '
        'ctmLOT조회
        '
        Me.ctmLOT조회.Index = 18
        Me.ctmLOT조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337454)
        '
        'ctm대체거래처조회
        '
        Me.ctm대체거래처조회.Index = 19
        Me.ctm대체거래처조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337470)
        '
        'ctm사원조회
        '
        Me.ctm사원조회.Index = 20
        Me.ctm사원조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337490)
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 21
        Me.MenuItem8.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337502)
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 22
        Me.ctm거래처수정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337508)
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 23
        Me.ctm품목수정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337524)
        '
        'ctm대체거래처수정
        '
        Me.ctm대체거래처수정.Index = 24
        Me.ctm대체거래처수정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337538)
        '
        'ctm사원수정
        '
        Me.ctm사원수정.Index = 25
        Me.ctm사원수정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337558)
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 26
        Me.MenuItem9.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337570)
        '
        'ctm계좌조회
        '
        Me.ctm계좌조회.Index = 27
        Me.ctm계좌조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337576)
        '
        'ctm실시간모든계좌조회
        '
        Me.ctm실시간모든계좌조회.Index = 28
        Me.ctm실시간모든계좌조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337606)
        '
        'ctm카드내역조회
        '
        Me.ctm카드내역조회.Index = 29
        Me.ctm카드내역조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337636)
        '
        'ctmDrTAX
        '
        Me.ctmDrTAX.Index = 30
        Me.ctmDrTAX.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337666)
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 31
        Me.MenuItem17.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctmSMS거래처, Me.ctmSMS대체거래처, Me.ctmSMS영업})
        Me.MenuItem17.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337696)
        '
        'ctmSMS거래처
        '
        Me.ctmSMS거래처.Index = 0
        Me.ctmSMS거래처.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337722)
        '
        'ctmSMS대체거래처
        '
        Me.ctmSMS대체거래처.Index = 1
        Me.ctmSMS대체거래처.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337738)
        '
        'ctmSMS영업
        '
        Me.ctmSMS영업.Index = 2
        Me.ctmSMS영업.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337758)
        '
        'ctm팩스요금
        '
        Me.ctm팩스요금.Index = 32
        Me.ctm팩스요금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337772)
        '
        'ctm최근이메일발송내역조회
        '
        Me.ctm최근이메일발송내역조회.Index = 33
        Me.ctm최근이메일발송내역조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337796)
        '
        'ctm기타직원용
        '
        Me.ctm기타직원용.Index = 34
        Me.ctm기타직원용.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm용지승인, Me.ctm기타승인, Me.ctm임시사용승인, Me.ctm패스워드해제})
        Me.ctm기타직원용.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337826)
        '
        'ctm용지승인
        '
        Me.ctm용지승인.Index = 0
        Me.ctm용지승인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337834)
        '
        'ctm기타승인
        '
        Me.ctm기타승인.Index = 1
        Me.ctm기타승인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337846)
        '
        'ctm임시사용승인
        '
        Me.ctm임시사용승인.Index = 2
        Me.ctm임시사용승인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337858)
        '
        'ctm패스워드해제
        '
        Me.ctm패스워드해제.Index = 3
        Me.ctm패스워드해제.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337874)
        '
        'ctm최근거래취소
        '
        Me.ctm최근거래취소.Index = 35
        Me.ctm최근거래취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337892)
        '
        'ct기타
        '
        Me.ct기타.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm발수신변경, Me.ctm영업란입력, Me.MenuItem16, Me.ctm규격검색, Me.ctm단위란환경, Me.ctm단위란양식변경, Me.ctm수량입력, Me.ctm단가입력, Me.ctm금액환경, Me.ctm부가세입력, Me.ctm비고환경, Me.ctm수량2입력, Me.MenuItem15, Me.ctm전체찾기, Me.ctm최근거래일, Me.MenuItem13, Me.ctm셋트판매, Me.ctm주문내역, Me.ctm경상손익전표입력, Me.ctm매입전표자동생성, Me.ctm경영박사온라인주문서_직원용, Me.MenuItem12, Me.ctm단가처리법, Me.ctm폰트, Me.ctm초기설정복원, Me.ctm공급자등록, Me.ctm견적서로인쇄, Me.ctm거래표출력조건창, Me.ctm공거래표인쇄, Me.ctm원격프린트로인쇄, Me.ctm운송장인쇄, Me.ctm제품라벨일괄, Me.ctm달력폭고정, Me.ctm서명조회, Me.ctm핸디구분선, Me.ctm핸디터미널수신, Me.ctm핸디터미널변환, Me.ctm전표입력환경, Me.MenuItem11, Me.ctm기타취소})
        '
        'ctm발수신변경
        '
        Me.ctm발수신변경.Index = 0
        Me.ctm발수신변경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337908)
        '
        'ctm영업란입력
        '
        Me.ctm영업란입력.Index = 1
        Me.ctm영업란입력.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm영업란대표입력, Me.ctm영업란라인별입력, Me.ctm영업란고정, Me.ctm지점고정})
        Me.ctm영업란입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337928)
        '
        'ctm영업란대표입력
        '
        Me.ctm영업란대표입력.Index = 0
        Me.ctm영업란대표입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337944)
        '
        'ctm영업란라인별입력
        '
        Me.ctm영업란라인별입력.Index = 1
        Me.ctm영업란라인별입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337964)
        '
        'ctm영업란고정
        '
        Me.ctm영업란고정.Index = 2
        Me.ctm영업란고정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3337986)
        '
        'ctm지점고정
        '
        Me.ctm지점고정.Index = 3
        Me.ctm지점고정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338002)
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338026)
        '
        'ctm규격검색
        '
        Me.ctm규격검색.Index = 3
        Me.ctm규격검색.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338032)
        '
        'ctm단위란환경
        '
        Me.ctm단위란환경.Index = 4
        Me.ctm단위란환경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm단위1, Me.ctm단위2, Me.ctm단위3})
        Me.ctm단위란환경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338046)
        Me.ctm단위란환경.Visible = False
        '
        'ctm단위1
        '
        Me.ctm단위1.Index = 0
        Me.ctm단위1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338062)
        '
        'ctm단위2
        '
        Me.ctm단위2.Index = 1
        Me.ctm단위2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338076)
        '
        'ctm단위3
        '
        Me.ctm단위3.Index = 2
        Me.ctm단위3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338096)
        '
        'ctm단위란양식변경
        '
        Me.ctm단위란양식변경.Index = 5
        Me.ctm단위란양식변경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338114)
        '
        'ctm수량입력
        '
        Me.ctm수량입력.Index = 6
        Me.ctm수량입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338134)
        '
        'ctm단가입력
        '
        Me.ctm단가입력.Index = 7
        Me.ctm단가입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338148)
        '
        'ctm금액환경
        '
        Me.ctm금액환경.Index = 8
        Me.ctm금액환경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm금액환경1, Me.ctm금액환경2, Me.ctm금액환경3, Me.ctm금액환경4, Me.ctm금액환경5, Me.ctm금액환경6, Me.ctm금액환경7})
        Me.ctm금액환경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338162)
        '
        'ctm금액환경1
        '
        Me.ctm금액환경1.Index = 0
        Me.ctm금액환경1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338176)
        '
        'ctm금액환경2
        '
        Me.ctm금액환경2.Index = 1
        Me.ctm금액환경2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338212)
        '
        'ctm금액환경3
        '
        Me.ctm금액환경3.Index = 2
        Me.ctm금액환경3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338270)
        '
        'ctm금액환경4
        '
        Me.ctm금액환경4.Index = 3
        Me.ctm금액환경4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338302)
        '
        'ctm금액환경5
        '
        Me.ctm금액환경5.Index = 4
        Me.ctm금액환경5.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338346)
        '
        'ctm금액환경6
        '
        Me.ctm금액환경6.Index = 5
        Me.ctm금액환경6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338388)
        '
        'ctm금액환경7
        '
        Me.ctm금액환경7.Index = 6
        Me.ctm금액환경7.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338436)
        '
        'ctm부가세입력
        '
        Me.ctm부가세입력.Index = 9
        Me.ctm부가세입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338480)
        '
        'ctm비고환경
        '
        Me.ctm비고환경.Index = 10
        Me.ctm비고환경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm비고환경0, Me.ctm비고환경1, Me.ctm비고환경2})
        Me.ctm비고환경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338496)
        '
        'ctm비고환경0
        '
        Me.ctm비고환경0.Index = 0
        Me.ctm비고환경0.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338510)
        '
        'ctm비고환경1
        '
        Me.ctm비고환경1.Index = 1
        Me.ctm비고환경1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338546)
        '
        'ctm비고환경2
        '
        Me.ctm비고환경2.Index = 2
        Me.ctm비고환경2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338580)
        '
        'ctm수량2입력
        '
        Me.ctm수량2입력.Index = 11
        Me.ctm수량2입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338606)
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 12
        Me.MenuItem15.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338622)
        '
        'ctm전체찾기
        '
        Me.ctm전체찾기.Index = 13
        Me.ctm전체찾기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338628)
        '
        'ctm최근거래일
        '
        Me.ctm최근거래일.Index = 14
        Me.ctm최근거래일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338642)
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 15
        Me.MenuItem13.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338662)
        '
        'ctm셋트판매
        '
        Me.ctm셋트판매.Index = 16
        Me.ctm셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338668)
        '
        'ctm주문내역
        '
        Me.ctm주문내역.Index = 17
        Me.ctm주문내역.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338694)
        '
        'ctm경상손익전표입력
        '
        Me.ctm경상손익전표입력.Index = 18
        Me.ctm경상손익전표입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338722)
        '
        'ctm매입전표자동생성
        '
        Me.ctm매입전표자동생성.Index = 19
        Me.ctm매입전표자동생성.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338752)
        '
        'ctm경영박사온라인주문서_직원용
        '
        Me.ctm경영박사온라인주문서_직원용.Index = 20
        Me.ctm경영박사온라인주문서_직원용.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338784)
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 21
        Me.MenuItem12.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338822)
        '
        'ctm단가처리법
        '
        Me.ctm단가처리법.Index = 22
        Me.ctm단가처리법.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338828)
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 23
        Me.ctm폰트.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338852)
        '
        'ctm초기설정복원
        '
        Me.ctm초기설정복원.Index = 24
        Me.ctm초기설정복원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338876)
        '
        'ctm공급자등록
        '
        Me.ctm공급자등록.Index = 25
        Me.ctm공급자등록.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338910)
        '
        'ctm견적서로인쇄
        '
        Me.ctm견적서로인쇄.Index = 26
        Me.ctm견적서로인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338946)
        '
        'ctm거래표출력조건창
        '
        Me.ctm거래표출력조건창.Index = 27
        Me.ctm거래표출력조건창.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338964)
        '
        'ctm공거래표인쇄
        '
        Me.ctm공거래표인쇄.Index = 28
        Me.ctm공거래표인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3338988)
        '
        'ctm원격프린트로인쇄
        '
        Me.ctm원격프린트로인쇄.Index = 29
        Me.ctm원격프린트로인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339018)
        '
        'ctm운송장인쇄
        '
        Me.ctm운송장인쇄.Index = 30
        Me.ctm운송장인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339048)
        '
        'ctm제품라벨일괄
        '
        Me.ctm제품라벨일괄.Index = 31
        Me.ctm제품라벨일괄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339074)
        '
        'ctm달력폭고정
        '
        Me.ctm달력폭고정.Checked = True
        Me.ctm달력폭고정.Index = 32
        Me.ctm달력폭고정.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339104)
        Me.ctm달력폭고정.Visible = False
        '
        'ctm서명조회
        '
        Me.ctm서명조회.Index = 33
        Me.ctm서명조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339120)
        '
        'ctm핸디구분선
        '
        Me.ctm핸디구분선.Index = 34
        Me.ctm핸디구분선.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339132)
        '
        'ctm핸디터미널수신
        '
        Me.ctm핸디터미널수신.Index = 35
        Me.ctm핸디터미널수신.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339138)
        '
        'ctm핸디터미널변환
        '
        Me.ctm핸디터미널변환.Index = 36
        Me.ctm핸디터미널변환.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339158)
        '
        'ctm전표입력환경
        '
        Me.ctm전표입력환경.Index = 37
        Me.ctm전표입력환경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339178)
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 38
        Me.MenuItem11.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339202)
        '
        'ctm기타취소
        '
        Me.ctm기타취소.Index = 39
        Me.ctm기타취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339208)
        '
        'ct리스트
        '
        Me.ct리스트.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm빈줄삽입, Me.ctm단가재처리, Me.ctm단가재계산할인율, Me.ctm발수주강제완료처리, Me.MenuItem1, Me.ctm삭제전체, Me.ctm삭제, Me.ctm삭제처음부터, Me.MenuItem2, Me.ctm복사읽기전체, Me.ctm복사읽기, Me.ctm복사읽기처음부터, Me.MenuItem4, Me.ctm잘라내기전체, Me.ctm잘라내기선택, Me.MenuItem3, Me.ctm복사쓰기뒤, Me.ctm복사쓰기앞, Me.ctm복사쓰기반품처리, Me.MenuItem14, Me.ctm화일쓰기, Me.ctm화일읽기, Me.MenuItem10, Me.ctm다시읽기, Me.MenuItem5, Me.ctm리스트취소})
        '
        'ctm단가재계산할인율
        '
        Me.ctm단가재계산할인율.Index = 2
        Me.ctm단가재계산할인율.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339224)
        '
        'ctm발수주강제완료처리
        '
        Me.ctm발수주강제완료처리.Index = 3
        Me.ctm발수주강제완료처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339262)
        '
        'ctm복사쓰기반품처리
        '
        Me.ctm복사쓰기반품처리.Index = 18
        Me.ctm복사쓰기반품처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339284)
        '
        'lb최근거래
        '
        Me.lb최근거래.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339310), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb최근거래.Location = New System.Drawing.Point(4, 69)
        Me.lb최근거래.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339318)
        Me.lb최근거래.Size = New System.Drawing.Size(194, 28)
        Me.lb최근거래.TabIndex = 70
        Me.lb최근거래.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339334)
        Me.lb최근거래.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(-2, 194)
        Me.bt더미.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339340)
        Me.bt더미.Size = New System.Drawing.Size(947, 3)
        Me.bt더미.TabIndex = 75
        Me.bt더미.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339352)
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.bt과거품목검색이력)
        Me.Panel2.Controls.Add(Me.bt송장번호)
        Me.Panel2.Controls.Add(Me.tb송장)
        Me.Panel2.Controls.Add(Me.dt납품예정일)
        Me.Panel2.Controls.Add(Me.bt주문찾기)
        Me.Panel2.Controls.Add(Me.lb납품예정일)
        Me.Panel2.Controls.Add(Me.bt품목)
        Me.Panel2.Controls.Add(Me.bt비고1)
        Me.Panel2.Controls.Add(Me.tb비고1)
        Me.Panel2.Controls.Add(Me.bt비고2)
        Me.Panel2.Controls.Add(Me.tb비고2)
        Me.Panel2.Controls.Add(Me.tb주문번호)
        Me.Panel2.Controls.Add(Me.lb총수량합계)
        Me.Panel2.Controls.Add(Me.lb총무게)
        Me.Panel2.Location = New System.Drawing.Point(0, 198)
        Me.Panel2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339370)
        Me.Panel2.Size = New System.Drawing.Size(908, 32)
        Me.Panel2.TabIndex = 78
        '
        'bt과거품목검색이력
        '
        Me.bt과거품목검색이력.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt과거품목검색이력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt과거품목검색이력.Location = New System.Drawing.Point(3, 5)
        Me.bt과거품목검색이력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339386)
        Me.bt과거품목검색이력.Size = New System.Drawing.Size(20, 22)
        Me.bt과거품목검색이력.TabIndex = 170
        Me.bt과거품목검색이력.TabStop = False
        Me.bt과거품목검색이력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339410)
        '
        'bt송장번호
        '
        Me.bt송장번호.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt송장번호.Location = New System.Drawing.Point(788, 5)
        Me.bt송장번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339416)
        Me.bt송장번호.Size = New System.Drawing.Size(48, 23)
        Me.bt송장번호.TabIndex = 171
        Me.bt송장번호.TabStop = False
        Me.bt송장번호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339432)
        Me.bt송장번호.UseVisualStyleBackColor = False
        '
        'tb송장
        '
        Me.tb송장.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb송장.Location = New System.Drawing.Point(838, 6)
        Me.tb송장.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339440)
        Me.tb송장.Size = New System.Drawing.Size(89, 21)
        Me.tb송장.TabIndex = 4
        '
        'dt납품예정일
        '
        Me.dt납품예정일.Location = New System.Drawing.Point(279, 6)
        Me.dt납품예정일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339452)
        Me.dt납품예정일.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.dt납품예정일.Size = New System.Drawing.Size(120, 21)
        Me.dt납품예정일.TabIndex = 1
        '
        'bt주문찾기
        '
        Me.bt주문찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt주문찾기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt주문찾기.Location = New System.Drawing.Point(83, 5)
        Me.bt주문찾기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339470)
        Me.bt주문찾기.Size = New System.Drawing.Size(58, 23)
        Me.bt주문찾기.TabIndex = 153
        Me.bt주문찾기.TabStop = False
        Me.bt주문찾기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339486)
        Me.bt주문찾기.UseVisualStyleBackColor = False
        '
        'lb납품예정일
        '
        Me.lb납품예정일.AutoSize = True
        Me.lb납품예정일.Location = New System.Drawing.Point(247, 10)
        Me.lb납품예정일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339502)
        Me.lb납품예정일.Size = New System.Drawing.Size(29, 12)
        Me.lb납품예정일.TabIndex = 152
        Me.lb납품예정일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339520)
        Me.lb납품예정일.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt품목
        '
        Me.bt품목.BackColor = System.Drawing.Color.Transparent
        Me.bt품목.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339528)), System.Drawing.Image)
        Me.bt품목.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt품목.Location = New System.Drawing.Point(26, 5)
        Me.bt품목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339552)
        Me.bt품목.Size = New System.Drawing.Size(54, 23)
        Me.bt품목.TabIndex = 115
        Me.bt품목.TabStop = False
        Me.bt품목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339564)
        Me.bt품목.UseVisualStyleBackColor = False
        '
        'bt비고1
        '
        Me.bt비고1.BackColor = System.Drawing.Color.Transparent
        Me.bt비고1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt비고1.Location = New System.Drawing.Point(403, 5)
        Me.bt비고1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339580)
        Me.bt비고1.Size = New System.Drawing.Size(48, 23)
        Me.bt비고1.TabIndex = 154
        Me.bt비고1.TabStop = False
        Me.bt비고1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339594)
        Me.bt비고1.UseVisualStyleBackColor = False
        '
        'tb비고1
        '
        Me.tb비고1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고1.Location = New System.Drawing.Point(453, 6)
        Me.tb비고1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339604)
        Me.tb비고1.Size = New System.Drawing.Size(175, 21)
        Me.tb비고1.TabIndex = 2
        '
        'bt비고2
        '
        Me.bt비고2.BackColor = System.Drawing.Color.Transparent
        Me.bt비고2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt비고2.Location = New System.Drawing.Point(631, 5)
        Me.bt비고2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339618)
        Me.bt비고2.Size = New System.Drawing.Size(48, 23)
        Me.bt비고2.TabIndex = 156
        Me.bt비고2.TabStop = False
        Me.bt비고2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339632)
        Me.bt비고2.UseVisualStyleBackColor = False
        '
        'tb비고2
        '
        Me.tb비고2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고2.Location = New System.Drawing.Point(681, 6)
        Me.tb비고2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339642)
        Me.tb비고2.Size = New System.Drawing.Size(104, 21)
        Me.tb비고2.TabIndex = 3
        '
        'tb주문번호
        '
        Me.tb주문번호.Location = New System.Drawing.Point(146, 6)
        Me.tb주문번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339656)
        Me.tb주문번호.Size = New System.Drawing.Size(96, 21)
        Me.tb주문번호.TabIndex = 0
        '
        'lb총수량합계
        '
        Me.lb총수량합계.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb총수량합계.ForeColor = System.Drawing.Color.Blue
        Me.lb총수량합계.Location = New System.Drawing.Point(784, 9)
        Me.lb총수량합계.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339672)
        Me.lb총수량합계.Size = New System.Drawing.Size(117, 18)
        Me.lb총수량합계.TabIndex = 132
        Me.lb총수량합계.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339690)
        Me.lb총수량합계.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lb총무게
        '
        Me.lb총무게.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb총무게.ForeColor = System.Drawing.Color.Blue
        Me.lb총무게.Location = New System.Drawing.Point(645, 9)
        Me.lb총무게.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339700)
        Me.lb총무게.Size = New System.Drawing.Size(105, 18)
        Me.lb총무게.TabIndex = 158
        Me.lb총무게.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339714)
        Me.lb총무게.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lb총무게.Visible = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339724)
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.Transparent
        Me.fp.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339786)), System.Drawing.Image)
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339826), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 232)
        Me.fp.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339836)
        Me.fp.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(907, 104)
        Me.fp.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339844), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339852)
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.RowCount = 20
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lb상호
        '
        Me.lb상호.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb상호.ForeColor = System.Drawing.Color.Blue
        Me.lb상호.Location = New System.Drawing.Point(382, 9)
        Me.lb상호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339868)
        Me.lb상호.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb상호.Size = New System.Drawing.Size(181, 25)
        Me.lb상호.TabIndex = 2
        Me.lb상호.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb사원
        '
        Me.lb사원.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb사원.Location = New System.Drawing.Point(382, 70)
        Me.lb사원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339880)
        Me.lb사원.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb사원.Size = New System.Drawing.Size(181, 25)
        Me.lb사원.TabIndex = 3
        Me.lb사원.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb지판
        '
        Me.lb지판.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb지판.Location = New System.Drawing.Point(382, 40)
        Me.lb지판.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339892)
        Me.lb지판.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb지판.Size = New System.Drawing.Size(181, 25)
        Me.lb지판.TabIndex = 4
        Me.lb지판.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ct할인부가
        '
        Me.ct할인부가.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm할인액입력, Me.ctm부가세})
        '
        'ctm할인액입력
        '
        Me.ctm할인액입력.Index = 0
        Me.ctm할인액입력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339904)
        '
        'ctm부가세
        '
        Me.ctm부가세.Index = 1
        Me.ctm부가세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339920)
        '
        'Up날짜
        '
        Me.Up날짜.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Up날짜.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339936), 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Up날짜.Location = New System.Drawing.Point(141, 34)
        Me.Up날짜.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Up날짜.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Up날짜.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339944)
        Me.Up날짜.Size = New System.Drawing.Size(21, 35)
        Me.Up날짜.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.Up날짜, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339956))
        Me.Up날짜.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3339996)), System.Drawing.Image)
        Me.bt상세설명.Location = New System.Drawing.Point(880, 364)
        Me.bt상세설명.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340024)
        Me.bt상세설명.Size = New System.Drawing.Size(28, 27)
        Me.bt상세설명.TabIndex = 152
        Me.bt상세설명.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt상세설명, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340040))
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'bt오늘
        '
        Me.bt오늘.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt오늘.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340062), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt오늘.Location = New System.Drawing.Point(46, 3)
        Me.bt오늘.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340076)
        Me.bt오늘.Size = New System.Drawing.Size(53, 24)
        Me.bt오늘.TabIndex = 195
        Me.bt오늘.TabStop = False
        Me.bt오늘.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340088)
        Me.ToolTip1.SetToolTip(Me.bt오늘, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340114))
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'bt어제
        '
        Me.bt어제.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340134), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt어제.Location = New System.Drawing.Point(24, 3)
        Me.bt어제.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340142)
        Me.bt어제.Size = New System.Drawing.Size(19, 24)
        Me.bt어제.TabIndex = 194
        Me.bt어제.TabStop = False
        Me.bt어제.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340154)
        Me.ToolTip1.SetToolTip(Me.bt어제, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340160))
        Me.bt어제.UseVisualStyleBackColor = True
        '
        'bt내일
        '
        Me.bt내일.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt내일.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340176), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt내일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt내일.Location = New System.Drawing.Point(100, 3)
        Me.bt내일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340184)
        Me.bt내일.Size = New System.Drawing.Size(19, 24)
        Me.bt내일.TabIndex = 193
        Me.bt내일.TabStop = False
        Me.bt내일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340196)
        Me.ToolTip1.SetToolTip(Me.bt내일, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340202))
        Me.bt내일.UseVisualStyleBackColor = True
        '
        'bt다음달
        '
        Me.bt다음달.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다음달.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340220), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt다음달.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다음달.Location = New System.Drawing.Point(122, 3)
        Me.bt다음달.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340228)
        Me.bt다음달.Size = New System.Drawing.Size(19, 24)
        Me.bt다음달.TabIndex = 192
        Me.bt다음달.TabStop = False
        Me.bt다음달.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340242)
        Me.ToolTip1.SetToolTip(Me.bt다음달, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340248))
        Me.bt다음달.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340258), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전월.Location = New System.Drawing.Point(3, 3)
        Me.bt전월.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340266)
        Me.bt전월.Size = New System.Drawing.Size(19, 24)
        Me.bt전월.TabIndex = 191
        Me.bt전월.TabStop = False
        Me.bt전월.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340278)
        Me.ToolTip1.SetToolTip(Me.bt전월, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340284))
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt거래처비고제목
        '
        Me.bt거래처비고제목.BackColor = System.Drawing.Color.Goldenrod
        Me.bt거래처비고제목.ContextMenu = Me.ct기타
        Me.bt거래처비고제목.Location = New System.Drawing.Point(7, 163)
        Me.bt거래처비고제목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340294)
        Me.bt거래처비고제목.Size = New System.Drawing.Size(53, 28)
        Me.bt거래처비고제목.TabIndex = 159
        Me.bt거래처비고제목.TabStop = False
        Me.bt거래처비고제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340316)
        Me.ToolTip1.SetToolTip(Me.bt거래처비고제목, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340324))
        Me.bt거래처비고제목.UseVisualStyleBackColor = False
        '
        'lb전잔액값
        '
        Me.lb전잔액값.BackColor = System.Drawing.Color.Gold
        Me.lb전잔액값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340338), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb전잔액값.Location = New System.Drawing.Point(623, 10)
        Me.lb전잔액값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340354)
        Me.lb전잔액값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb전잔액값.Size = New System.Drawing.Size(137, 20)
        Me.lb전잔액값.TabIndex = 24
        Me.lb전잔액값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340370)
        Me.lb전잔액값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb부가세값
        '
        Me.lb부가세값.BackColor = System.Drawing.Color.Gold
        Me.lb부가세값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340404), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb부가세값.Location = New System.Drawing.Point(623, 62)
        Me.lb부가세값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340420)
        Me.lb부가세값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb부가세값.Size = New System.Drawing.Size(137, 20)
        Me.lb부가세값.TabIndex = 27
        Me.lb부가세값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340436)
        Me.lb부가세값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb입금액값
        '
        Me.lb입금액값.BackColor = System.Drawing.Color.Gold
        Me.lb입금액값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340470), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb입금액값.Location = New System.Drawing.Point(623, 114)
        Me.lb입금액값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340486)
        Me.lb입금액값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb입금액값.Size = New System.Drawing.Size(137, 20)
        Me.lb입금액값.TabIndex = 26
        Me.lb입금액값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340502)
        Me.lb입금액값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb출고액값
        '
        Me.lb출고액값.BackColor = System.Drawing.Color.Gold
        Me.lb출고액값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340536), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb출고액값.ForeColor = System.Drawing.Color.Red
        Me.lb출고액값.Location = New System.Drawing.Point(623, 36)
        Me.lb출고액값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340552)
        Me.lb출고액값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb출고액값.Size = New System.Drawing.Size(137, 20)
        Me.lb출고액값.TabIndex = 28
        Me.lb출고액값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340568)
        Me.lb출고액값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb잔액값
        '
        Me.lb잔액값.BackColor = System.Drawing.Color.Gold
        Me.lb잔액값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340602), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb잔액값.Location = New System.Drawing.Point(623, 140)
        Me.lb잔액값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340618)
        Me.lb잔액값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb잔액값.Size = New System.Drawing.Size(137, 20)
        Me.lb잔액값.TabIndex = 25
        Me.lb잔액값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340632)
        Me.lb잔액값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        '
        'lb합계금액값
        '
        Me.lb합계금액값.BackColor = System.Drawing.Color.Gold
        Me.lb합계금액값.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340666), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb합계금액값.Location = New System.Drawing.Point(623, 88)
        Me.lb합계금액값.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340682)
        Me.lb합계금액값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb합계금액값.Size = New System.Drawing.Size(137, 20)
        Me.lb합계금액값.TabIndex = 154
        Me.lb합계금액값.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340700)
        Me.lb합계금액값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb거래처비고
        '
        Me.lb거래처비고.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb거래처비고.Location = New System.Drawing.Point(64, 164)
        Me.lb거래처비고.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340734)
        Me.lb거래처비고.Size = New System.Drawing.Size(696, 28)
        Me.lb거래처비고.TabIndex = 156
        Me.lb거래처비고.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb전화제목
        '
        Me.lb전화제목.BackColor = System.Drawing.Color.Goldenrod
        Me.lb전화제목.ContextMenu = Me.ct기타
        Me.lb전화제목.Location = New System.Drawing.Point(7, 101)
        Me.lb전화제목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340752)
        Me.lb전화제목.Size = New System.Drawing.Size(53, 28)
        Me.lb전화제목.TabIndex = 157
        Me.lb전화제목.TabStop = False
        Me.lb전화제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340768)
        Me.lb전화제목.UseVisualStyleBackColor = False
        '
        'lb주소제목
        '
        Me.lb주소제목.BackColor = System.Drawing.Color.Goldenrod
        Me.lb주소제목.ContextMenu = Me.ct기타
        Me.lb주소제목.Location = New System.Drawing.Point(7, 132)
        Me.lb주소제목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340776)
        Me.lb주소제목.Size = New System.Drawing.Size(53, 28)
        Me.lb주소제목.TabIndex = 158
        Me.lb주소제목.TabStop = False
        Me.lb주소제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340792)
        Me.lb주소제목.UseVisualStyleBackColor = False
        '
        'lb전잔액
        '
        Me.lb전잔액.BackColor = System.Drawing.Color.Goldenrod
        Me.lb전잔액.ContextMenu = Me.ct기타
        Me.lb전잔액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340800), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전잔액.Location = New System.Drawing.Point(566, 7)
        Me.lb전잔액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340810)
        Me.lb전잔액.Size = New System.Drawing.Size(57, 26)
        Me.lb전잔액.TabIndex = 160
        Me.lb전잔액.TabStop = False
        Me.lb전잔액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340824)
        Me.lb전잔액.UseVisualStyleBackColor = False
        '
        'lb출고액
        '
        Me.lb출고액.BackColor = System.Drawing.Color.Goldenrod
        Me.lb출고액.ContextMenu = Me.ct기타
        Me.lb출고액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340834), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb출고액.Location = New System.Drawing.Point(566, 33)
        Me.lb출고액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340844)
        Me.lb출고액.Size = New System.Drawing.Size(57, 26)
        Me.lb출고액.TabIndex = 161
        Me.lb출고액.TabStop = False
        Me.lb출고액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340858)
        Me.lb출고액.UseVisualStyleBackColor = False
        '
        'lb부가세
        '
        Me.lb부가세.BackColor = System.Drawing.Color.Goldenrod
        Me.lb부가세.ContextMenu = Me.ct기타
        Me.lb부가세.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340868), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb부가세.Location = New System.Drawing.Point(566, 59)
        Me.lb부가세.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340878)
        Me.lb부가세.Size = New System.Drawing.Size(57, 26)
        Me.lb부가세.TabIndex = 162
        Me.lb부가세.TabStop = False
        Me.lb부가세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340892)
        Me.lb부가세.UseVisualStyleBackColor = False
        '
        'lb합계금
        '
        Me.lb합계금.BackColor = System.Drawing.Color.Goldenrod
        Me.lb합계금.ContextMenu = Me.ct기타
        Me.lb합계금.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340902), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb합계금.Location = New System.Drawing.Point(566, 85)
        Me.lb합계금.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340912)
        Me.lb합계금.Size = New System.Drawing.Size(57, 26)
        Me.lb합계금.TabIndex = 163
        Me.lb합계금.TabStop = False
        Me.lb합계금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340926)
        Me.lb합계금.UseVisualStyleBackColor = False
        '
        'lb입금액
        '
        Me.lb입금액.BackColor = System.Drawing.Color.Goldenrod
        Me.lb입금액.ContextMenu = Me.ct기타
        Me.lb입금액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340938), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb입금액.Location = New System.Drawing.Point(566, 111)
        Me.lb입금액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340948)
        Me.lb입금액.Size = New System.Drawing.Size(57, 26)
        Me.lb입금액.TabIndex = 164
        Me.lb입금액.TabStop = False
        Me.lb입금액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340962)
        Me.lb입금액.UseVisualStyleBackColor = False
        '
        'lb잔액
        '
        Me.lb잔액.BackColor = System.Drawing.Color.Goldenrod
        Me.lb잔액.ContextMenu = Me.ct기타
        Me.lb잔액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340972), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb잔액.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb잔액.Location = New System.Drawing.Point(566, 137)
        Me.lb잔액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340982)
        Me.lb잔액.Size = New System.Drawing.Size(57, 26)
        Me.lb잔액.TabIndex = 165
        Me.lb잔액.TabStop = False
        Me.lb잔액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3340994)
        Me.lb잔액.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt거래표, Me.bt세금서, Me.bt할인, Me.bt부가세, Me.bt입출금, Me.bt삭제, Me.bt조회, Me.bt기타, Me.bt셋트판매, Me.bt저장, Me.bt종료, Me.bt되돌리기, Me.ts핫키안내})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 337)
        Me.ToolStrip1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341006)
        Me.ToolStrip1.Size = New System.Drawing.Size(945, 53)
        Me.ToolStrip1.TabIndex = 166
        Me.ToolStrip1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341030)
        '
        'bt거래표
        '
        Me.bt거래표.AutoSize = False
        Me.bt거래표.AutoToolTip = False
        Me.bt거래표.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341054)), System.Drawing.Image)
        Me.bt거래표.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt거래표.ImageTransparentColor = System.Drawing.Color.White
        Me.bt거래표.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341080)
        Me.bt거래표.Size = New System.Drawing.Size(71, 51)
        Me.bt거래표.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341094)
        Me.bt거래표.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt거래표.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt세금서
        '
        Me.bt세금서.AutoSize = False
        Me.bt세금서.AutoToolTip = False
        Me.bt세금서.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341112)), System.Drawing.Image)
        Me.bt세금서.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt세금서.ImageTransparentColor = System.Drawing.Color.White
        Me.bt세금서.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341138)
        Me.bt세금서.Size = New System.Drawing.Size(71, 51)
        Me.bt세금서.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341152)
        Me.bt세금서.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt세금서.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt할인
        '
        Me.bt할인.AutoSize = False
        Me.bt할인.AutoToolTip = False
        Me.bt할인.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341170)), System.Drawing.Image)
        Me.bt할인.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt할인.ImageTransparentColor = System.Drawing.Color.White
        Me.bt할인.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341194)
        Me.bt할인.Size = New System.Drawing.Size(62, 51)
        Me.bt할인.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341206)
        Me.bt할인.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt할인.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt부가세
        '
        Me.bt부가세.AutoSize = False
        Me.bt부가세.AutoToolTip = False
        Me.bt부가세.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341222)), System.Drawing.Image)
        Me.bt부가세.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt부가세.ImageTransparentColor = System.Drawing.Color.White
        Me.bt부가세.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341248)
        Me.bt부가세.Size = New System.Drawing.Size(62, 51)
        Me.bt부가세.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341262)
        Me.bt부가세.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt부가세.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt입출금
        '
        Me.bt입출금.AutoSize = False
        Me.bt입출금.AutoToolTip = False
        Me.bt입출금.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341280)), System.Drawing.Image)
        Me.bt입출금.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt입출금.ImageTransparentColor = System.Drawing.Color.White
        Me.bt입출금.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341306)
        Me.bt입출금.Size = New System.Drawing.Size(62, 51)
        Me.bt입출금.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341320)
        Me.bt입출금.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt입출금.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt삭제
        '
        Me.bt삭제.AutoSize = False
        Me.bt삭제.AutoToolTip = False
        Me.bt삭제.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341336)), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt삭제.ImageTransparentColor = System.Drawing.Color.White
        Me.bt삭제.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341360)
        Me.bt삭제.Size = New System.Drawing.Size(62, 51)
        Me.bt삭제.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341372)
        Me.bt삭제.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt삭제.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt조회
        '
        Me.bt조회.AutoSize = False
        Me.bt조회.AutoToolTip = False
        Me.bt조회.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341388)), System.Drawing.Image)
        Me.bt조회.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt조회.ImageTransparentColor = System.Drawing.Color.White
        Me.bt조회.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341412)
        Me.bt조회.Size = New System.Drawing.Size(62, 51)
        Me.bt조회.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341424)
        Me.bt조회.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt조회.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt기타
        '
        Me.bt기타.AutoSize = False
        Me.bt기타.AutoToolTip = False
        Me.bt기타.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341440)), System.Drawing.Image)
        Me.bt기타.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt기타.ImageTransparentColor = System.Drawing.Color.White
        Me.bt기타.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341464)
        Me.bt기타.Size = New System.Drawing.Size(62, 51)
        Me.bt기타.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341476)
        Me.bt기타.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt기타.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt셋트판매
        '
        Me.bt셋트판매.AutoSize = False
        Me.bt셋트판매.AutoToolTip = False
        Me.bt셋트판매.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341492)), System.Drawing.Image)
        Me.bt셋트판매.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt셋트판매.ImageTransparentColor = System.Drawing.Color.White
        Me.bt셋트판매.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341520)
        Me.bt셋트판매.Size = New System.Drawing.Size(69, 51)
        Me.bt셋트판매.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341536)
        Me.bt셋트판매.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt셋트판매.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt저장
        '
        Me.bt저장.AutoSize = False
        Me.bt저장.AutoToolTip = False
        Me.bt저장.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341552)), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt저장.ImageTransparentColor = System.Drawing.Color.White
        Me.bt저장.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341576)
        Me.bt저장.Size = New System.Drawing.Size(65, 51)
        Me.bt저장.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341588)
        Me.bt저장.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt저장.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt종료
        '
        Me.bt종료.AutoSize = False
        Me.bt종료.AutoToolTip = False
        Me.bt종료.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341610)), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt종료.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.bt종료.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341634)
        Me.bt종료.Size = New System.Drawing.Size(62, 51)
        Me.bt종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341646)
        Me.bt종료.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt종료.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'bt되돌리기
        '
        Me.bt되돌리기.AutoSize = False
        Me.bt되돌리기.AutoToolTip = False
        Me.bt되돌리기.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341662)), System.Drawing.Image)
        Me.bt되돌리기.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt되돌리기.ImageTransparentColor = System.Drawing.Color.White
        Me.bt되돌리기.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341690)
        Me.bt되돌리기.Size = New System.Drawing.Size(62, 51)
        Me.bt되돌리기.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341706)
        Me.bt되돌리기.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt되돌리기.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.bt되돌리기.ToolTipText = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341718)
        '
        'ts핫키안내
        '
        Me.ts핫키안내.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341744), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ts핫키안내.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341754)
        Me.ts핫키안내.Size = New System.Drawing.Size(53, 50)
        Me.ts핫키안내.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341770)
        Me.ts핫키안내.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fp달력
        '
        Me.Fp달력.AccessibleDescription = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341786)
        Me.Fp달력.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp달력.BackColor = System.Drawing.SystemColors.Control
        Me.Fp달력.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp달력.Location = New System.Drawing.Point(3, 28)
        Me.Fp달력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341798)
        Me.Fp달력.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps달력})
        Me.Fp달력.Size = New System.Drawing.Size(138, 169)
        Me.Fp달력.TabIndex = 190
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341810), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp달력.TextTipAppearance = TipAppearance2
        Me.Fp달력.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fps달력
        '
        Me.Fps달력.Reset()
        Me.Fps달력.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341818)
        Me.Fps달력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps달력.ColumnCount = 7
        Me.Fps달력.RowCount = 6
        Me.Fps달력.AutoUpdateNotes = True
        Me.Fps달력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.ColumnHeader.DefaultStyle.Locked = False
        Me.Fps달력.ColumnHeader.DefaultStyle.Parent = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341828)
        Me.Fps달력.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.Columns.Get(0).Width = 25.0!
        Me.Fps달력.Columns.Get(1).Width = 25.0!
        Me.Fps달력.Columns.Get(2).Width = 25.0!
        Me.Fps달력.Columns.Get(3).Width = 25.0!
        Me.Fps달력.Columns.Get(4).Width = 25.0!
        Me.Fps달력.Columns.Get(5).Width = 25.0!
        Me.Fps달력.Columns.Get(6).Width = 25.0!
        Me.Fps달력.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.DefaultStyle.Locked = False
        Me.Fps달력.DefaultStyle.Parent = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341858)
        Me.Fps달력.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        CType(Me.Fps달력.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fps달력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.RowHeader.DefaultStyle.Locked = False
        Me.Fps달력.RowHeader.DefaultStyle.Parent = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341892)
        Me.Fps달력.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.RowHeader.Visible = False
        Me.Fps달력.Rows.Get(0).Height = 17.0!
        Me.Fps달력.Rows.Get(1).Height = 17.0!
        Me.Fps달력.Rows.Get(2).Height = 17.0!
        Me.Fps달력.Rows.Get(3).Height = 17.0!
        Me.Fps달력.Rows.Get(4).Height = 17.0!
        Me.Fps달력.Rows.Get(5).Height = 17.0!
        Me.Fps달력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ct최근품목검색열
        '
        Me.ct최근품목검색열.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341922)
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341932)
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341942)
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341952)
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341962)
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341972)
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341982)
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3341992)
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342002)
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342012)
        '
        'pn전표내품명검색
        '
        Me.pn전표내품명검색.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pn전표내품명검색.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn전표내품명검색.Controls.Add(Me.bt전표내품명검색종료)
        Me.pn전표내품명검색.Controls.Add(Me.bt전표내품명검색반복)
        Me.pn전표내품명검색.Controls.Add(Me.bt전표내품명검색)
        Me.pn전표내품명검색.Controls.Add(Me.tb전표내품명검색)
        Me.pn전표내품명검색.Controls.Add(Me.lb메시지)
        Me.pn전표내품명검색.Location = New System.Drawing.Point(7, 95)
        Me.pn전표내품명검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342024)
        Me.pn전표내품명검색.Size = New System.Drawing.Size(142, 96)
        Me.pn전표내품명검색.TabIndex = 196
        Me.pn전표내품명검색.Visible = False
        '
        'bt전표내품명검색종료
        '
        Me.bt전표내품명검색종료.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전표내품명검색종료.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342046), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전표내품명검색종료.ForeColor = System.Drawing.Color.Navy
        Me.bt전표내품명검색종료.Location = New System.Drawing.Point(116, 6)
        Me.bt전표내품명검색종료.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342056)
        Me.bt전표내품명검색종료.Size = New System.Drawing.Size(20, 20)
        Me.bt전표내품명검색종료.TabIndex = 27
        Me.bt전표내품명검색종료.TabStop = False
        Me.bt전표내품명검색종료.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342082)
        Me.bt전표내품명검색종료.UseVisualStyleBackColor = False
        '
        'bt전표내품명검색반복
        '
        Me.bt전표내품명검색반복.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전표내품명검색반복.ForeColor = System.Drawing.Color.Navy
        Me.bt전표내품명검색반복.Location = New System.Drawing.Point(76, 57)
        Me.bt전표내품명검색반복.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342088)
        Me.bt전표내품명검색반복.Size = New System.Drawing.Size(60, 31)
        Me.bt전표내품명검색반복.TabIndex = 19
        Me.bt전표내품명검색반복.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342114)
        '
        'bt전표내품명검색
        '
        Me.bt전표내품명검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전표내품명검색.ForeColor = System.Drawing.Color.Navy
        Me.bt전표내품명검색.Location = New System.Drawing.Point(6, 57)
        Me.bt전표내품명검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342122)
        Me.bt전표내품명검색.Size = New System.Drawing.Size(60, 31)
        Me.bt전표내품명검색.TabIndex = 18
        Me.bt전표내품명검색.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342144)
        '
        'tb전표내품명검색
        '
        Me.tb전표내품명검색.Location = New System.Drawing.Point(6, 30)
        Me.tb전표내품명검색.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342152)
        Me.tb전표내품명검색.Size = New System.Drawing.Size(131, 21)
        Me.tb전표내품명검색.TabIndex = 17
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.ForeColor = System.Drawing.Color.Navy
        Me.lb메시지.Location = New System.Drawing.Point(6, 11)
        Me.lb메시지.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342174)
        Me.lb메시지.Size = New System.Drawing.Size(109, 12)
        Me.lb메시지.TabIndex = 20
        Me.lb메시지.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342188)
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pn달력
        '
        Me.pn달력.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn달력.Controls.Add(Me.Fp달력)
        Me.pn달력.Controls.Add(Me.bt전월)
        Me.pn달력.Controls.Add(Me.bt다음달)
        Me.pn달력.Controls.Add(Me.bt내일)
        Me.pn달력.Controls.Add(Me.bt어제)
        Me.pn달력.Controls.Add(Me.bt오늘)
        Me.pn달력.Location = New System.Drawing.Point(762, -1)
        Me.pn달력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342212)
        Me.pn달력.Size = New System.Drawing.Size(144, 194)
        Me.pn달력.TabIndex = 197
        '
        'TIOSHEET
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(907, 390)
        Me.Controls.Add(Me.pn전표내품명검색)
        Me.Controls.Add(Me.pn달력)
        Me.Controls.Add(Me.lb잔액)
        Me.Controls.Add(Me.lb입금액)
        Me.Controls.Add(Me.lb합계금)
        Me.Controls.Add(Me.lb부가세)
        Me.Controls.Add(Me.lb출고액)
        Me.Controls.Add(Me.lb전잔액)
        Me.Controls.Add(Me.lb합계금액값)
        Me.Controls.Add(Me.lb입금액값)
        Me.Controls.Add(Me.lb출고액값)
        Me.Controls.Add(Me.lb부가세값)
        Me.Controls.Add(Me.lb전잔액값)
        Me.Controls.Add(Me.lb잔액값)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.bt거래처비고제목)
        Me.Controls.Add(Me.lb주소제목)
        Me.Controls.Add(Me.lb전화제목)
        Me.Controls.Add(Me.lb거래처비고)
        Me.Controls.Add(Me.Up날짜)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.lb최근거래)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.lb전화)
        Me.Controls.Add(Me.lb주소)
        Me.Controls.Add(Me.bt사원)
        Me.Controls.Add(Me.bt지판)
        Me.Controls.Add(Me.bt상호)
        Me.Controls.Add(Me.bt찾기)
        Me.Controls.Add(Me.UpDownNO)
        Me.Controls.Add(Me.bt신규)
        Me.Controls.Add(Me.cb입력구분)
        Me.Controls.Add(Me.bt입력구분)
        Me.Controls.Add(Me.bt거래일자)
        Me.Controls.Add(Me.dt날짜)
        Me.Controls.Add(Me.tb지판)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.tb사원)
        Me.Controls.Add(Me.lb사원)
        Me.Controls.Add(Me.lb상호)
        Me.Controls.Add(Me.lb지판)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342224)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(850, 429)
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342248)
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3342268)
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Up날짜, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn전표내품명검색.ResumeLayout(False)
        Me.pn전표내품명검색.PerformLayout()
        Me.pn달력.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
