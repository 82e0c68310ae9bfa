Option Strict Off
Option Explicit On
Partial Public Class ILMAIN
	Inherits System.Windows.Forms.Form
	
	
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ILMAIN))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.ct리스트 = New System.Windows.Forms.ContextMenu
        Me.ctm빈줄삽입 = New System.Windows.Forms.MenuItem
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
        Me.ctm삭제선택 = New System.Windows.Forms.MenuItem
        Me.ctm삭제처음부터 = New System.Windows.Forms.MenuItem
        Me.ctm삭제끝까지 = New System.Windows.Forms.MenuItem
        Me.ctm삭제전체 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기선택 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기처음부터 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기끝까지 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기전체 = New System.Windows.Forms.MenuItem
        Me.ctm붙여넣기 = New System.Windows.Forms.MenuItem
        Me.ctm복사쓰기뒤 = New System.Windows.Forms.MenuItem
        Me.ctm복사쓰기앞 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm화일쓰기 = New System.Windows.Forms.MenuItem
        Me.ctm화일읽기 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm라인정보 = New System.Windows.Forms.MenuItem
        Me.ctm작업전환 = New System.Windows.Forms.MenuItem
        Me.ctm작업전환1 = New System.Windows.Forms.MenuItem
        Me.ctm작업전환2 = New System.Windows.Forms.MenuItem
        Me.ctm작업전환3 = New System.Windows.Forms.MenuItem
        Me.ctm다시읽기 = New System.Windows.Forms.MenuItem
        Me.ctm리스트취소 = New System.Windows.Forms.MenuItem
        Me.ct금액환경 = New System.Windows.Forms.ContextMenu
        Me.ct비고환경 = New System.Windows.Forms.ContextMenu
        Me.bt기타 = New System.Windows.Forms.Button
        Me.ct기타 = New System.Windows.Forms.ContextMenu
        Me.ctm삭제취소 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.ctm거래명세표 = New System.Windows.Forms.MenuItem
        Me.ctm일계표인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm회계전표전체 = New System.Windows.Forms.MenuItem
        Me.ctm회계전표현라인 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ctm단가처리법 = New System.Windows.Forms.MenuItem
        Me.ctm전표입력환경 = New System.Windows.Forms.MenuItem
        Me.ctm기타취소 = New System.Windows.Forms.MenuItem
        Me.bt종료 = New System.Windows.Forms.Button
        Me.ct사원환경 = New System.Windows.Forms.ContextMenu
        Me.bt최근거래 = New System.Windows.Forms.Button
        Me.ct최근거래 = New System.Windows.Forms.ContextMenu
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm거래처품목최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm대체거래처최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm대체거래처품목최근거래 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem
        Me.ctm대체거래처원장 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.ctm거래처조회 = New System.Windows.Forms.MenuItem
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem
        Me.ctm대체거래처조회 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.ctm거래처수정 = New System.Windows.Forms.MenuItem
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem
        Me.ctm대체거래처수정 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.ctm전표수정내역조회 = New System.Windows.Forms.MenuItem
        Me.ctm전표삭제내역조회 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ctm최근거래취소 = New System.Windows.Forms.MenuItem
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.lb경비액 = New System.Windows.Forms.Label
        Me.lb입금액 = New System.Windows.Forms.Label
        Me.lb출금액 = New System.Windows.Forms.Label
        Me.bt상호 = New System.Windows.Forms.Button
        Me.bt찾기 = New System.Windows.Forms.Button
        Me.UpDownNO = New System.Windows.Forms.NumericUpDown
        Me.bt신규 = New System.Windows.Forms.Button
        Me.cb입력구분 = New System.Windows.Forms.ComboBox
        Me.bt입력구분 = New System.Windows.Forms.Button
        Me.dt날짜 = New System.Windows.Forms.DateTimePicker
        Me.bt거래일자 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb거래처 = New System.Windows.Forms.Label
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.lb금일액 = New System.Windows.Forms.Label
        Me.lb전일액 = New System.Windows.Forms.Label
        Me.lb매출합계액 = New System.Windows.Forms.Label
        Me.lb매출액 = New System.Windows.Forms.Label
        Me.lb매출부가세액 = New System.Windows.Forms.Label
        Me.lb발생액 = New System.Windows.Forms.Label
        Me.lb매입합계액 = New System.Windows.Forms.Label
        Me.lb매입액 = New System.Windows.Forms.Label
        Me.lb매입부가세액 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Up날짜 = New System.Windows.Forms.NumericUpDown
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt다음달 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt내일 = New System.Windows.Forms.Button
        Me.bt어제 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.bt검색 = New System.Windows.Forms.Button
        Me.lb매출 = New System.Windows.Forms.Button
        Me.lb매입 = New System.Windows.Forms.Button
        Me.lb입금 = New System.Windows.Forms.Button
        Me.lb출금 = New System.Windows.Forms.Button
        Me.lb매입부가세 = New System.Windows.Forms.Button
        Me.lb매출부가세 = New System.Windows.Forms.Button
        Me.lb경비 = New System.Windows.Forms.Button
        Me.lb매입합계 = New System.Windows.Forms.Button
        Me.lb매출합계 = New System.Windows.Forms.Button
        Me.lb금일 = New System.Windows.Forms.Button
        Me.lb발생 = New System.Windows.Forms.Button
        Me.lb전일 = New System.Windows.Forms.Button
        Me.Fp달력 = New FarPoint.Win.Spread.FpSpread
        Me.Fps달력 = New FarPoint.Win.Spread.SheetView
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Up날짜, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ct리스트
        '
        Me.ct리스트.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm빈줄삽입, Me.ctm삭제, Me.MenuItem2, Me.ctm복사읽기, Me.ctm붙여넣기, Me.MenuItem1, Me.ctm화일쓰기, Me.ctm화일읽기, Me.MenuItem3, Me.ctm라인정보, Me.ctm작업전환, Me.ctm다시읽기, Me.ctm리스트취소})
        '
        'ctm빈줄삽입
        '
        Me.ctm빈줄삽입.Index = 0
        Me.ctm빈줄삽입.Text = "빈 줄 삽 입"
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 1
        Me.ctm삭제.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm삭제선택, Me.ctm삭제처음부터, Me.ctm삭제끝까지, Me.ctm삭제전체})
        Me.ctm삭제.Text = "삭    제"
        '
        'ctm삭제선택
        '
        Me.ctm삭제선택.Index = 0
        Me.ctm삭제선택.Text = "선택(한줄)"
        '
        'ctm삭제처음부터
        '
        Me.ctm삭제처음부터.Index = 1
        Me.ctm삭제처음부터.Text = "선택한 줄로부터 위로"
        '
        'ctm삭제끝까지
        '
        Me.ctm삭제끝까지.Index = 2
        Me.ctm삭제끝까지.Text = "선택한 줄로부터 아래로"
        '
        'ctm삭제전체
        '
        Me.ctm삭제전체.Index = 3
        Me.ctm삭제전체.Text = "전체 리스트"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'ctm복사읽기
        '
        Me.ctm복사읽기.Index = 3
        Me.ctm복사읽기.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm복사읽기선택, Me.ctm복사읽기처음부터, Me.ctm복사읽기끝까지, Me.ctm복사읽기전체})
        Me.ctm복사읽기.Text = "복사읽기"
        '
        'ctm복사읽기선택
        '
        Me.ctm복사읽기선택.Index = 0
        Me.ctm복사읽기선택.Text = "선택(한 줄)"
        '
        'ctm복사읽기처음부터
        '
        Me.ctm복사읽기처음부터.Index = 1
        Me.ctm복사읽기처음부터.Text = "선택한 줄로부터 위로"
        '
        'ctm복사읽기끝까지
        '
        Me.ctm복사읽기끝까지.Index = 2
        Me.ctm복사읽기끝까지.Text = "선택한 줄로부터 아래로"
        '
        'ctm복사읽기전체
        '
        Me.ctm복사읽기전체.Index = 3
        Me.ctm복사읽기전체.Text = "전체 리스트"
        '
        'ctm붙여넣기
        '
        Me.ctm붙여넣기.Index = 4
        Me.ctm붙여넣기.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm복사쓰기뒤, Me.ctm복사쓰기앞})
        Me.ctm붙여넣기.Text = "붙여넣기"
        '
        'ctm복사쓰기뒤
        '
        Me.ctm복사쓰기뒤.Index = 0
        Me.ctm복사쓰기뒤.Text = "선택한 줄로부터 아래로"
        '
        'ctm복사쓰기앞
        '
        Me.ctm복사쓰기앞.Index = 1
        Me.ctm복사쓰기앞.Text = "선택한 줄로부터 위로"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'ctm화일쓰기
        '
        Me.ctm화일쓰기.Index = 6
        Me.ctm화일쓰기.Text = "화일로 저장"
        '
        'ctm화일읽기
        '
        Me.ctm화일읽기.Index = 7
        Me.ctm화일읽기.Text = "화일에서 읽기"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = "-"
        '
        'ctm라인정보
        '
        Me.ctm라인정보.Index = 9
        Me.ctm라인정보.Text = "위치정보"
        '
        'ctm작업전환
        '
        Me.ctm작업전환.Index = 10
        Me.ctm작업전환.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm작업전환1, Me.ctm작업전환2, Me.ctm작업전환3})
        Me.ctm작업전환.Text = "환경설정"
        Me.ctm작업전환.Visible = False
        '
        'ctm작업전환1
        '
        Me.ctm작업전환1.Index = 0
        Me.ctm작업전환1.Text = "입력작업 ( F10 : 저장 )"
        '
        'ctm작업전환2
        '
        Me.ctm작업전환2.Index = 1
        Me.ctm작업전환2.Text = "수정작업 ( F10 : 수정 )"
        '
        'ctm작업전환3
        '
        Me.ctm작업전환3.Index = 2
        Me.ctm작업전환3.Text = "입력,수정 동시작업 ( F10 : 저장/수정 선택 )"
        '
        'ctm다시읽기
        '
        Me.ctm다시읽기.Index = 11
        Me.ctm다시읽기.Text = "다시 읽기"
        '
        'ctm리스트취소
        '
        Me.ctm리스트취소.Index = 12
        Me.ctm리스트취소.Text = "취소"
        '
        'bt기타
        '
        Me.bt기타.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기타.BackColor = System.Drawing.Color.Transparent
        Me.bt기타.ContextMenu = Me.ct기타
        Me.bt기타.Image = CType(resources.GetObject("bt기타.Image"), System.Drawing.Image)
        Me.bt기타.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기타.Location = New System.Drawing.Point(709, 268)
        Me.bt기타.Name = "bt기타"
        Me.bt기타.Size = New System.Drawing.Size(84, 32)
        Me.bt기타.TabIndex = 121
        Me.bt기타.Text = " "
        Me.bt기타.UseVisualStyleBackColor = False
        '
        'ct기타
        '
        Me.ct기타.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm삭제취소, Me.MenuItem7, Me.ctm거래명세표, Me.ctm일계표인쇄, Me.ctm회계전표전체, Me.ctm회계전표현라인, Me.MenuItem4, Me.ctm단가처리법, Me.ctm전표입력환경, Me.ctm기타취소})
        '
        'ctm삭제취소
        '
        Me.ctm삭제취소.Index = 0
        Me.ctm삭제취소.Text = "전표의 단가처리"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'ctm거래명세표
        '
        Me.ctm거래명세표.Index = 2
        Me.ctm거래명세표.Text = "거래명세표 인쇄"
        '
        'ctm일계표인쇄
        '
        Me.ctm일계표인쇄.Index = 3
        Me.ctm일계표인쇄.Text = "회계용 일계표 인쇄"
        '
        'ctm회계전표전체
        '
        Me.ctm회계전표전체.Index = 4
        Me.ctm회계전표전체.Text = "회계전표 전체 인쇄"
        '
        'ctm회계전표현라인
        '
        Me.ctm회계전표현라인.Index = 5
        Me.ctm회계전표현라인.Text = "회계전표 현라인 인쇄"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "-"
        '
        'ctm단가처리법
        '
        Me.ctm단가처리법.Index = 7
        Me.ctm단가처리법.Text = "단가의 처리법"
        '
        'ctm전표입력환경
        '
        Me.ctm전표입력환경.Index = 8
        Me.ctm전표입력환경.Text = "전표입력 환경"
        '
        'ctm기타취소
        '
        Me.ctm기타취소.Index = 9
        Me.ctm기타취소.Text = "취소"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(878, 268)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(84, 32)
        Me.bt종료.TabIndex = 120
        Me.bt종료.Text = "종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt최근거래
        '
        Me.bt최근거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근거래.BackColor = System.Drawing.Color.Transparent
        Me.bt최근거래.ContextMenu = Me.ct최근거래
        Me.bt최근거래.Image = CType(resources.GetObject("bt최근거래.Image"), System.Drawing.Image)
        Me.bt최근거래.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt최근거래.Location = New System.Drawing.Point(541, 268)
        Me.bt최근거래.Name = "bt최근거래"
        Me.bt최근거래.Size = New System.Drawing.Size(84, 32)
        Me.bt최근거래.TabIndex = 119
        Me.bt최근거래.Text = "수정/삭제"
        Me.bt최근거래.UseVisualStyleBackColor = False
        '
        'ct최근거래
        '
        Me.ct최근거래.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처최근거래, Me.ctm품목최근거래, Me.ctm거래처품목최근거래, Me.ctm대체거래처최근거래, Me.ctm대체거래처품목최근거래, Me.MenuItem10, Me.ctm거래처원장, Me.ctm품목원장, Me.ctm대체거래처원장, Me.MenuItem11, Me.ctm거래처조회, Me.ctm품목조회, Me.ctm대체거래처조회, Me.MenuItem8, Me.ctm거래처수정, Me.ctm품목수정, Me.ctm대체거래처수정, Me.MenuItem9, Me.ctm전표수정내역조회, Me.ctm전표삭제내역조회, Me.MenuItem5, Me.ctm최근거래취소})
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 0
        Me.ctm거래처최근거래.Text = "거래처"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "품목"
        '
        'ctm거래처품목최근거래
        '
        Me.ctm거래처품목최근거래.Index = 2
        Me.ctm거래처품목최근거래.Text = "거래처,품목"
        '
        'ctm대체거래처최근거래
        '
        Me.ctm대체거래처최근거래.Index = 3
        Me.ctm대체거래처최근거래.Text = "대체거래처"
        '
        'ctm대체거래처품목최근거래
        '
        Me.ctm대체거래처품목최근거래.Index = 4
        Me.ctm대체거래처품목최근거래.Text = "대체거래처,품목"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 5
        Me.MenuItem10.Text = "-"
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 6
        Me.ctm거래처원장.Text = "거래처원장"
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 7
        Me.ctm품목원장.Text = "품목원장"
        '
        'ctm대체거래처원장
        '
        Me.ctm대체거래처원장.Index = 8
        Me.ctm대체거래처원장.Text = "대체거래처원장"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 9
        Me.MenuItem11.Text = "-"
        '
        'ctm거래처조회
        '
        Me.ctm거래처조회.Index = 10
        Me.ctm거래처조회.Text = "거래처조회"
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 11
        Me.ctm품목조회.Text = "품목조회"
        '
        'ctm대체거래처조회
        '
        Me.ctm대체거래처조회.Index = 12
        Me.ctm대체거래처조회.Text = "대체거래처 조회"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 13
        Me.MenuItem8.Text = "-"
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 14
        Me.ctm거래처수정.Text = "거래처수정"
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 15
        Me.ctm품목수정.Text = "품목수정"
        '
        'ctm대체거래처수정
        '
        Me.ctm대체거래처수정.Index = 16
        Me.ctm대체거래처수정.Text = "대체거래처 수정"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 17
        Me.MenuItem9.Text = "-"
        '
        'ctm전표수정내역조회
        '
        Me.ctm전표수정내역조회.Index = 18
        Me.ctm전표수정내역조회.Text = "전표수정 내역조회"
        '
        'ctm전표삭제내역조회
        '
        Me.ctm전표삭제내역조회.Index = 19
        Me.ctm전표삭제내역조회.Text = "전표삭제 내역조회"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 20
        Me.MenuItem5.Text = "-"
        '
        'ctm최근거래취소
        '
        Me.ctm최근거래취소.Index = 21
        Me.ctm최근거래취소.Text = "취소"
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(794, 268)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(84, 32)
        Me.bt저장.TabIndex = 115
        Me.bt저장.Text = "저장"
        Me.ToolTip1.SetToolTip(Me.bt저장, "저장 (F10)")
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(625, 268)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(84, 32)
        Me.bt삭제.TabIndex = 114
        Me.bt삭제.Text = "삭제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'bt불러오기
        '
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Image = CType(resources.GetObject("bt불러오기.Image"), System.Drawing.Image)
        Me.bt불러오기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt불러오기.Location = New System.Drawing.Point(664, 7)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(101, 30)
        Me.bt불러오기.TabIndex = 1
        Me.bt불러오기.Text = "불러오기"
        Me.bt불러오기.UseVisualStyleBackColor = False
        '
        'lb경비액
        '
        Me.lb경비액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb경비액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb경비액.Location = New System.Drawing.Point(444, 149)
        Me.lb경비액.Name = "lb경비액"
        Me.lb경비액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb경비액.Size = New System.Drawing.Size(132, 24)
        Me.lb경비액.TabIndex = 106
        Me.lb경비액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb입금액
        '
        Me.lb입금액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb입금액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb입금액.Location = New System.Drawing.Point(63, 149)
        Me.lb입금액.Name = "lb입금액"
        Me.lb입금액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb입금액.Size = New System.Drawing.Size(132, 24)
        Me.lb입금액.TabIndex = 103
        Me.lb입금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb출금액
        '
        Me.lb출금액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb출금액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb출금액.ForeColor = System.Drawing.Color.Black
        Me.lb출금액.Location = New System.Drawing.Point(256, 149)
        Me.lb출금액.Name = "lb출금액"
        Me.lb출금액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb출금액.Size = New System.Drawing.Size(125, 24)
        Me.lb출금액.TabIndex = 107
        Me.lb출금액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt상호
        '
        Me.bt상호.BackColor = System.Drawing.Color.Transparent
        Me.bt상호.Image = CType(resources.GetObject("bt상호.Image"), System.Drawing.Image)
        Me.bt상호.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상호.Location = New System.Drawing.Point(230, 41)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(80, 30)
        Me.bt상호.TabIndex = 92
        Me.bt상호.Text = "거래처"
        Me.bt상호.UseVisualStyleBackColor = False
        '
        'bt찾기
        '
        Me.bt찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt찾기.Image = CType(resources.GetObject("bt찾기.Image"), System.Drawing.Image)
        Me.bt찾기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt찾기.Location = New System.Drawing.Point(664, 41)
        Me.bt찾기.Name = "bt찾기"
        Me.bt찾기.Size = New System.Drawing.Size(101, 30)
        Me.bt찾기.TabIndex = 4
        Me.bt찾기.Text = "찾기"
        Me.bt찾기.UseVisualStyleBackColor = False
        '
        'UpDownNO
        '
        Me.UpDownNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpDownNO.Location = New System.Drawing.Point(314, 9)
        Me.UpDownNO.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.UpDownNO.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownNO.Name = "UpDownNO"
        Me.UpDownNO.Size = New System.Drawing.Size(69, 26)
        Me.UpDownNO.TabIndex = 2
        Me.UpDownNO.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt신규
        '
        Me.bt신규.BackColor = System.Drawing.Color.Transparent
        Me.bt신규.Image = CType(resources.GetObject("bt신규.Image"), System.Drawing.Image)
        Me.bt신규.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt신규.Location = New System.Drawing.Point(230, 7)
        Me.bt신규.Name = "bt신규"
        Me.bt신규.Size = New System.Drawing.Size(80, 30)
        Me.bt신규.TabIndex = 89
        Me.bt신규.Text = "신규"
        Me.bt신규.UseVisualStyleBackColor = False
        '
        'cb입력구분
        '
        Me.cb입력구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb입력구분.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb입력구분.Location = New System.Drawing.Point(86, 44)
        Me.cb입력구분.MaxDropDownItems = 20
        Me.cb입력구분.Name = "cb입력구분"
        Me.cb입력구분.Size = New System.Drawing.Size(131, 24)
        Me.cb입력구분.TabIndex = 88
        '
        'bt입력구분
        '
        Me.bt입력구분.BackColor = System.Drawing.Color.Goldenrod
        Me.bt입력구분.Location = New System.Drawing.Point(7, 43)
        Me.bt입력구분.Name = "bt입력구분"
        Me.bt입력구분.Size = New System.Drawing.Size(75, 26)
        Me.bt입력구분.TabIndex = 87
        Me.bt입력구분.Text = "구    분"
        Me.bt입력구분.UseVisualStyleBackColor = False
        '
        'dt날짜
        '
        Me.dt날짜.CustomFormat = "yyyy-M-d"
        Me.dt날짜.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt날짜.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt날짜.Location = New System.Drawing.Point(86, 10)
        Me.dt날짜.Name = "dt날짜"
        Me.dt날짜.ShowUpDown = True
        Me.dt날짜.Size = New System.Drawing.Size(133, 26)
        Me.dt날짜.TabIndex = 0
        '
        'bt거래일자
        '
        Me.bt거래일자.BackColor = System.Drawing.Color.Goldenrod
        Me.bt거래일자.Location = New System.Drawing.Point(7, 9)
        Me.bt거래일자.Name = "bt거래일자"
        Me.bt거래일자.Size = New System.Drawing.Size(75, 26)
        Me.bt거래일자.TabIndex = 86
        Me.bt거래일자.Text = "거래일자"
        Me.bt거래일자.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'lb거래처
        '
        Me.lb거래처.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb거래처.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처.Location = New System.Drawing.Point(314, 45)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb거래처.Size = New System.Drawing.Size(216, 24)
        Me.lb거래처.TabIndex = 3
        Me.lb거래처.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(314, 46)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(212, 21)
        Me.tb거래처.TabIndex = 96
        '
        'lb금일액
        '
        Me.lb금일액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb금일액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb금일액.Location = New System.Drawing.Point(637, 149)
        Me.lb금일액.Name = "lb금일액"
        Me.lb금일액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb금일액.Size = New System.Drawing.Size(125, 24)
        Me.lb금일액.TabIndex = 131
        Me.lb금일액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb전일액
        '
        Me.lb전일액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb전일액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb전일액.Location = New System.Drawing.Point(637, 86)
        Me.lb전일액.Name = "lb전일액"
        Me.lb전일액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb전일액.Size = New System.Drawing.Size(125, 24)
        Me.lb전일액.TabIndex = 139
        Me.lb전일액.Text = "0"
        Me.lb전일액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매출합계액
        '
        Me.lb매출합계액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매출합계액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매출합계액.Location = New System.Drawing.Point(444, 86)
        Me.lb매출합계액.Name = "lb매출합계액"
        Me.lb매출합계액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매출합계액.Size = New System.Drawing.Size(132, 24)
        Me.lb매출합계액.TabIndex = 136
        Me.lb매출합계액.Text = "0"
        Me.lb매출합계액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매출액
        '
        Me.lb매출액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매출액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매출액.Location = New System.Drawing.Point(63, 86)
        Me.lb매출액.Name = "lb매출액"
        Me.lb매출액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매출액.Size = New System.Drawing.Size(132, 24)
        Me.lb매출액.TabIndex = 135
        Me.lb매출액.Text = "0"
        Me.lb매출액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매출부가세액
        '
        Me.lb매출부가세액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매출부가세액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매출부가세액.ForeColor = System.Drawing.Color.Black
        Me.lb매출부가세액.Location = New System.Drawing.Point(256, 86)
        Me.lb매출부가세액.Name = "lb매출부가세액"
        Me.lb매출부가세액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매출부가세액.Size = New System.Drawing.Size(125, 24)
        Me.lb매출부가세액.TabIndex = 137
        Me.lb매출부가세액.Text = "0"
        Me.lb매출부가세액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb발생액
        '
        Me.lb발생액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb발생액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb발생액.Location = New System.Drawing.Point(637, 117)
        Me.lb발생액.Name = "lb발생액"
        Me.lb발생액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb발생액.Size = New System.Drawing.Size(125, 24)
        Me.lb발생액.TabIndex = 147
        Me.lb발생액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매입합계액
        '
        Me.lb매입합계액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매입합계액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매입합계액.Location = New System.Drawing.Point(444, 117)
        Me.lb매입합계액.Name = "lb매입합계액"
        Me.lb매입합계액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매입합계액.Size = New System.Drawing.Size(132, 24)
        Me.lb매입합계액.TabIndex = 144
        Me.lb매입합계액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매입액
        '
        Me.lb매입액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매입액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매입액.Location = New System.Drawing.Point(63, 117)
        Me.lb매입액.Name = "lb매입액"
        Me.lb매입액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매입액.Size = New System.Drawing.Size(132, 24)
        Me.lb매입액.TabIndex = 143
        Me.lb매입액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb매입부가세액
        '
        Me.lb매입부가세액.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb매입부가세액.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lb매입부가세액.ForeColor = System.Drawing.Color.Black
        Me.lb매입부가세액.Location = New System.Drawing.Point(256, 117)
        Me.lb매입부가세액.Name = "lb매입부가세액"
        Me.lb매입부가세액.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb매입부가세액.Size = New System.Drawing.Size(125, 24)
        Me.lb매입부가세액.TabIndex = 145
        Me.lb매입부가세액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(-3, 75)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(775, 3)
        Me.Button1.TabIndex = 148
        Me.Button1.Text = "Button1"
        '
        'Up날짜
        '
        Me.Up날짜.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Up날짜.Font = New System.Drawing.Font("돋움", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Up날짜.Location = New System.Drawing.Point(162, 25)
        Me.Up날짜.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.Up날짜.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.Up날짜.Name = "Up날짜"
        Me.Up날짜.Size = New System.Drawing.Size(21, 32)
        Me.Up날짜.TabIndex = 149
        Me.ToolTip1.SetToolTip(Me.Up날짜, "숫자 위로 놓고 마우스 휠을 사용하면 일/월/년 수정가능")
        Me.Up날짜.Visible = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.ContextMenu = Me.ct리스트
        Me.fp.Location = New System.Drawing.Point(0, 179)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(964, 87)
        Me.fp.TabIndex = 150
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt다음달
        '
        Me.bt다음달.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다음달.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt다음달.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다음달.Location = New System.Drawing.Point(943, 9)
        Me.bt다음달.Name = "bt다음달"
        Me.bt다음달.Size = New System.Drawing.Size(19, 26)
        Me.bt다음달.TabIndex = 185
        Me.bt다음달.Text = "▶"
        Me.ToolTip1.SetToolTip(Me.bt다음달, "다음달")
        Me.bt다음달.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전월.Location = New System.Drawing.Point(769, 9)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(19, 26)
        Me.bt전월.TabIndex = 184
        Me.bt전월.Text = "◀"
        Me.ToolTip1.SetToolTip(Me.bt전월, "전월")
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt내일
        '
        Me.bt내일.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt내일.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt내일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt내일.Location = New System.Drawing.Point(924, 9)
        Me.bt내일.Name = "bt내일"
        Me.bt내일.Size = New System.Drawing.Size(19, 26)
        Me.bt내일.TabIndex = 187
        Me.bt내일.Text = "▷"
        Me.ToolTip1.SetToolTip(Me.bt내일, "내일")
        Me.bt내일.UseVisualStyleBackColor = True
        '
        'bt어제
        '
        Me.bt어제.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt어제.Location = New System.Drawing.Point(788, 9)
        Me.bt어제.Name = "bt어제"
        Me.bt어제.Size = New System.Drawing.Size(19, 26)
        Me.bt어제.TabIndex = 188
        Me.bt어제.Text = "◁"
        Me.ToolTip1.SetToolTip(Me.bt어제, "어제")
        Me.bt어제.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt오늘.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt오늘.Location = New System.Drawing.Point(808, 6)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(115, 30)
        Me.bt오늘.TabIndex = 189
        Me.bt오늘.Text = "오늘날짜"
        Me.ToolTip1.SetToolTip(Me.bt오늘, "오늘날짜 입력 (F3)")
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(7, 268)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(75, 32)
        Me.bt검색.TabIndex = 152
        Me.bt검색.TabStop = False
        Me.bt검색.Text = "검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'lb매출
        '
        Me.lb매출.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매출.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매출.Location = New System.Drawing.Point(7, 85)
        Me.lb매출.Name = "lb매출"
        Me.lb매출.Size = New System.Drawing.Size(54, 26)
        Me.lb매출.TabIndex = 153
        Me.lb매출.Text = "매출"
        Me.lb매출.UseVisualStyleBackColor = False
        '
        'lb매입
        '
        Me.lb매입.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매입.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매입.Location = New System.Drawing.Point(7, 116)
        Me.lb매입.Name = "lb매입"
        Me.lb매입.Size = New System.Drawing.Size(54, 26)
        Me.lb매입.TabIndex = 154
        Me.lb매입.Text = "매입"
        Me.lb매입.UseVisualStyleBackColor = False
        '
        'lb입금
        '
        Me.lb입금.BackColor = System.Drawing.Color.Goldenrod
        Me.lb입금.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb입금.Location = New System.Drawing.Point(7, 147)
        Me.lb입금.Name = "lb입금"
        Me.lb입금.Size = New System.Drawing.Size(54, 26)
        Me.lb입금.TabIndex = 155
        Me.lb입금.Text = "입금"
        Me.lb입금.UseVisualStyleBackColor = False
        '
        'lb출금
        '
        Me.lb출금.BackColor = System.Drawing.Color.Goldenrod
        Me.lb출금.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb출금.Location = New System.Drawing.Point(200, 148)
        Me.lb출금.Name = "lb출금"
        Me.lb출금.Size = New System.Drawing.Size(54, 26)
        Me.lb출금.TabIndex = 158
        Me.lb출금.Text = "출금"
        Me.lb출금.UseVisualStyleBackColor = False
        '
        'lb매입부가세
        '
        Me.lb매입부가세.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매입부가세.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매입부가세.Location = New System.Drawing.Point(200, 116)
        Me.lb매입부가세.Name = "lb매입부가세"
        Me.lb매입부가세.Size = New System.Drawing.Size(54, 26)
        Me.lb매입부가세.TabIndex = 157
        Me.lb매입부가세.Text = "매입부가세"
        Me.lb매입부가세.UseVisualStyleBackColor = False
        '
        'lb매출부가세
        '
        Me.lb매출부가세.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매출부가세.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매출부가세.Location = New System.Drawing.Point(200, 85)
        Me.lb매출부가세.Name = "lb매출부가세"
        Me.lb매출부가세.Size = New System.Drawing.Size(54, 26)
        Me.lb매출부가세.TabIndex = 156
        Me.lb매출부가세.Text = "매출부가세"
        Me.lb매출부가세.UseVisualStyleBackColor = False
        '
        'lb경비
        '
        Me.lb경비.BackColor = System.Drawing.Color.Goldenrod
        Me.lb경비.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb경비.Location = New System.Drawing.Point(388, 148)
        Me.lb경비.Name = "lb경비"
        Me.lb경비.Size = New System.Drawing.Size(54, 26)
        Me.lb경비.TabIndex = 161
        Me.lb경비.Text = "경비"
        Me.lb경비.UseVisualStyleBackColor = False
        '
        'lb매입합계
        '
        Me.lb매입합계.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매입합계.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매입합계.Location = New System.Drawing.Point(388, 116)
        Me.lb매입합계.Name = "lb매입합계"
        Me.lb매입합계.Size = New System.Drawing.Size(54, 26)
        Me.lb매입합계.TabIndex = 160
        Me.lb매입합계.Text = "매입합계"
        Me.lb매입합계.UseVisualStyleBackColor = False
        '
        'lb매출합계
        '
        Me.lb매출합계.BackColor = System.Drawing.Color.Goldenrod
        Me.lb매출합계.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb매출합계.Location = New System.Drawing.Point(388, 85)
        Me.lb매출합계.Name = "lb매출합계"
        Me.lb매출합계.Size = New System.Drawing.Size(54, 26)
        Me.lb매출합계.TabIndex = 159
        Me.lb매출합계.Text = "매출합계"
        Me.lb매출합계.UseVisualStyleBackColor = False
        '
        'lb금일
        '
        Me.lb금일.BackColor = System.Drawing.Color.Goldenrod
        Me.lb금일.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb금일.Location = New System.Drawing.Point(581, 148)
        Me.lb금일.Name = "lb금일"
        Me.lb금일.Size = New System.Drawing.Size(54, 26)
        Me.lb금일.TabIndex = 164
        Me.lb금일.Text = "금일"
        Me.lb금일.UseVisualStyleBackColor = False
        '
        'lb발생
        '
        Me.lb발생.BackColor = System.Drawing.Color.Goldenrod
        Me.lb발생.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb발생.Location = New System.Drawing.Point(581, 116)
        Me.lb발생.Name = "lb발생"
        Me.lb발생.Size = New System.Drawing.Size(54, 26)
        Me.lb발생.TabIndex = 163
        Me.lb발생.Text = "발생"
        Me.lb발생.UseVisualStyleBackColor = False
        '
        'lb전일
        '
        Me.lb전일.BackColor = System.Drawing.Color.Goldenrod
        Me.lb전일.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전일.Location = New System.Drawing.Point(581, 85)
        Me.lb전일.Name = "lb전일"
        Me.lb전일.Size = New System.Drawing.Size(54, 26)
        Me.lb전일.TabIndex = 162
        Me.lb전일.Text = "전일"
        Me.lb전일.UseVisualStyleBackColor = False
        '
        'Fp달력
        '
        Me.Fp달력.AccessibleDescription = "Fp달력, Fps달력, Row 0, Column 0, 0/0/0 오후 12:00"
        Me.Fp달력.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp달력.BackColor = System.Drawing.SystemColors.Control
        Me.Fp달력.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp달력.Location = New System.Drawing.Point(769, 36)
        Me.Fp달력.Name = "Fp달력"
        Me.Fp달력.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps달력})
        Me.Fp달력.Size = New System.Drawing.Size(195, 143)
        Me.Fp달력.TabIndex = 183
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp달력.TextTipAppearance = TipAppearance2
        Me.Fp달력.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fps달력
        '
        Me.Fps달력.Reset()
        Me.Fps달력.SheetName = "Fps달력"
        Me.Fps달력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps달력.ColumnCount = 7
        Me.Fps달력.RowCount = 6
        Me.Fps달력.AutoUpdateNotes = True
        Me.Fps달력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.ColumnHeader.DefaultStyle.Locked = False
        Me.Fps달력.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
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
        Me.Fps달력.DefaultStyle.Parent = "DateTimeNavigator"
        Me.Fps달력.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fps달력.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        CType(Me.Fps달력.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fps달력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fps달력.RowHeader.DefaultStyle.Locked = False
        Me.Fps달력.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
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
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 300
        '
        'ILMAIN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(963, 302)
        Me.Controls.Add(Me.bt오늘)
        Me.Controls.Add(Me.bt어제)
        Me.Controls.Add(Me.bt내일)
        Me.Controls.Add(Me.bt다음달)
        Me.Controls.Add(Me.bt전월)
        Me.Controls.Add(Me.Fp달력)
        Me.Controls.Add(Me.lb금일)
        Me.Controls.Add(Me.lb발생)
        Me.Controls.Add(Me.lb전일)
        Me.Controls.Add(Me.lb경비)
        Me.Controls.Add(Me.lb매입합계)
        Me.Controls.Add(Me.lb매출합계)
        Me.Controls.Add(Me.lb출금)
        Me.Controls.Add(Me.lb매입부가세)
        Me.Controls.Add(Me.lb매출부가세)
        Me.Controls.Add(Me.lb입금)
        Me.Controls.Add(Me.lb매입)
        Me.Controls.Add(Me.lb매출)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Up날짜)
        Me.Controls.Add(Me.lb매입합계액)
        Me.Controls.Add(Me.lb매입부가세액)
        Me.Controls.Add(Me.lb매출합계액)
        Me.Controls.Add(Me.lb매출부가세액)
        Me.Controls.Add(Me.bt최근거래)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.lb경비액)
        Me.Controls.Add(Me.lb입금액)
        Me.Controls.Add(Me.lb출금액)
        Me.Controls.Add(Me.bt상호)
        Me.Controls.Add(Me.bt찾기)
        Me.Controls.Add(Me.UpDownNO)
        Me.Controls.Add(Me.bt신규)
        Me.Controls.Add(Me.cb입력구분)
        Me.Controls.Add(Me.bt입력구분)
        Me.Controls.Add(Me.dt날짜)
        Me.Controls.Add(Me.bt거래일자)
        Me.Controls.Add(Me.bt기타)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.lb매출액)
        Me.Controls.Add(Me.lb매입액)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.lb거래처)
        Me.Controls.Add(Me.lb발생액)
        Me.Controls.Add(Me.lb전일액)
        Me.Controls.Add(Me.lb금일액)
        Me.Controls.Add(Me.Button1)
        Me.MinimumSize = New System.Drawing.Size(824, 336)
        Me.Name = "ILMAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "일반전표 입력"
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Up날짜, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp달력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps달력, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
