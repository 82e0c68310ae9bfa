<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JunpoInput
   Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에 필요한 코드입니다. "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents ctm복사읽기처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기끝까지 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사읽기전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기뒤 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복사쓰기앞 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents ctm붙여넣기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제처음부터 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm삭제끝까지 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm빈줄삽입 As System.Windows.Forms.MenuItem
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ct리스트 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일쓰기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm화일읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm라인정보 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm작업전환3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm다시읽기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm리스트취소 As System.Windows.Forms.MenuItem
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctm회계전표전체 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctm회계전표현라인 As System.Windows.Forms.MenuItem
    Friend WithEvents ct기타 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래명세표 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm일계표인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가처리법 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표입력환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타취소 As System.Windows.Forms.MenuItem
    Friend WithEvents ct최근거래 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대체거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표수정내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표삭제내역조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm최근거래취소 As System.Windows.Forms.MenuItem
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt최근거래 As System.Windows.Forms.Button
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bt불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt찾기 As System.Windows.Forms.Button
    Friend WithEvents UpDownNO As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt신규 As System.Windows.Forms.Button
    Friend WithEvents bt거래일자 As System.Windows.Forms.Button
    Friend WithEvents bt기타 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lb대변총계값 As System.Windows.Forms.Label
    Friend WithEvents lb대변총계제목 As System.Windows.Forms.Label
    Friend WithEvents lb차변총계제목 As System.Windows.Forms.Label
    Friend WithEvents lb차변총계값 As System.Windows.Forms.Label
    Friend WithEvents bt검색2 As System.Windows.Forms.Button
    Friend WithEvents dt날짜 As System.Windows.Forms.DateTimePicker

    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(JunpoInput))
        Me.ctm복사읽기처음부터 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기끝까지 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기선택 = New System.Windows.Forms.MenuItem
        Me.ctm복사읽기전체 = New System.Windows.Forms.MenuItem
        Me.ctm복사쓰기뒤 = New System.Windows.Forms.MenuItem
        Me.ctm복사쓰기앞 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.bt검색 = New System.Windows.Forms.Button
        Me.ctm붙여넣기 = New System.Windows.Forms.MenuItem
        Me.ctm삭제전체 = New System.Windows.Forms.MenuItem
        Me.ctm삭제선택 = New System.Windows.Forms.MenuItem
        Me.ctm삭제처음부터 = New System.Windows.Forms.MenuItem
        Me.ctm삭제끝까지 = New System.Windows.Forms.MenuItem
        Me.ctm빈줄삽입 = New System.Windows.Forms.MenuItem
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.ct리스트 = New System.Windows.Forms.ContextMenu
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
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
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.ctm회계전표전체 = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctm회계전표현라인 = New System.Windows.Forms.MenuItem
        Me.ct기타 = New System.Windows.Forms.ContextMenu
        Me.ctm거래명세표 = New System.Windows.Forms.MenuItem
        Me.ctm일계표인쇄 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ctm단가처리법 = New System.Windows.Forms.MenuItem
        Me.ctm전표입력환경 = New System.Windows.Forms.MenuItem
        Me.ctm기타취소 = New System.Windows.Forms.MenuItem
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
        Me.lb대변총계값 = New System.Windows.Forms.Label
        Me.bt저장 = New System.Windows.Forms.Button
        Me.lb대변총계제목 = New System.Windows.Forms.Label
        Me.bt최근거래 = New System.Windows.Forms.Button
        Me.lb차변총계제목 = New System.Windows.Forms.Label
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt불러오기 = New System.Windows.Forms.Button
        Me.bt찾기 = New System.Windows.Forms.Button
        Me.UpDownNO = New System.Windows.Forms.NumericUpDown
        Me.bt신규 = New System.Windows.Forms.Button
        Me.bt거래일자 = New System.Windows.Forms.Button
        Me.bt기타 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.lb차변총계값 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        Me.Fps2 = New FarPoint.Win.Spread.SheetView
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt검색2 = New System.Windows.Forms.Button
        Me.dt날짜 = New System.Windows.Forms.DateTimePicker
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctm복사읽기처음부터
        '
        Me.ctm복사읽기처음부터.Index = 1
        Me.ctm복사읽기처음부터.Text = "처음부터"
        '
        'ctm복사읽기끝까지
        '
        Me.ctm복사읽기끝까지.Index = 2
        Me.ctm복사읽기끝까지.Text = "끝까지"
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
        Me.ctm복사읽기.Text = "복사(#B)"
        '
        'ctm복사읽기선택
        '
        Me.ctm복사읽기선택.Index = 0
        Me.ctm복사읽기선택.Text = "선택영역"
        '
        'ctm복사읽기전체
        '
        Me.ctm복사읽기전체.Index = 3
        Me.ctm복사읽기전체.Text = "전체영역"
        '
        'ctm복사쓰기뒤
        '
        Me.ctm복사쓰기뒤.Index = 0
        Me.ctm복사쓰기뒤.Text = "현 라인뒤"
        '
        'ctm복사쓰기앞
        '
        Me.ctm복사쓰기앞.Index = 1
        Me.ctm복사쓰기앞.Text = "현 라인앞"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Goldenrod
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt검색.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(4, 312)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(56, 24)
        Me.bt검색.TabIndex = 197
        Me.bt검색.TabStop = False
        Me.bt검색.Text = "검색"
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctm붙여넣기
        '
        Me.ctm붙여넣기.Index = 4
        Me.ctm붙여넣기.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm복사쓰기뒤, Me.ctm복사쓰기앞})
        Me.ctm붙여넣기.Text = "붙여넣기(#P)"
        '
        'ctm삭제전체
        '
        Me.ctm삭제전체.Index = 3
        Me.ctm삭제전체.Text = "전체영역"
        '
        'ctm삭제선택
        '
        Me.ctm삭제선택.Index = 0
        Me.ctm삭제선택.Text = "선택행"
        '
        'ctm삭제처음부터
        '
        Me.ctm삭제처음부터.Index = 1
        Me.ctm삭제처음부터.Text = "위로"
        '
        'ctm삭제끝까지
        '
        Me.ctm삭제끝까지.Index = 2
        Me.ctm삭제끝까지.Text = "아래로"
        '
        'ctm빈줄삽입
        '
        Me.ctm빈줄삽입.Index = 0
        Me.ctm빈줄삽입.Text = "빈줄삽입"
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fp.ContextMenu = Me.ct리스트
        Me.fp.Location = New System.Drawing.Point(0, 48)
        Me.fp.Name = "fp"
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(396, 260)
        Me.fp.TabIndex = 196
        '
        'ct리스트
        '
        Me.ct리스트.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm빈줄삽입, Me.ctm삭제, Me.MenuItem2, Me.ctm복사읽기, Me.ctm붙여넣기, Me.MenuItem1, Me.ctm화일쓰기, Me.ctm화일읽기, Me.MenuItem3, Me.ctm라인정보, Me.ctm작업전환, Me.ctm다시읽기, Me.ctm리스트취소})
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 1
        Me.ctm삭제.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm삭제선택, Me.ctm삭제처음부터, Me.ctm삭제끝까지, Me.ctm삭제전체})
        Me.ctm삭제.Text = "삭제(#D)"
        '
        'ctm화일쓰기
        '
        Me.ctm화일쓰기.Index = 6
        Me.ctm화일쓰기.Text = "화일쓰기"
        '
        'ctm화일읽기
        '
        Me.ctm화일읽기.Index = 7
        Me.ctm화일읽기.Text = "화일읽기"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = "-"
        '
        'ctm라인정보
        '
        Me.ctm라인정보.Index = 9
        Me.ctm라인정보.Text = "라인이동"
        '
        'ctm작업전환
        '
        Me.ctm작업전환.Index = 10
        Me.ctm작업전환.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm작업전환1, Me.ctm작업전환2, Me.ctm작업전환3})
        Me.ctm작업전환.Text = "거래내역전환"
        Me.ctm작업전환.Visible = False
        '
        'ctm작업전환1
        '
        Me.ctm작업전환1.Index = 0
        Me.ctm작업전환1.Text = "불러오기/새로입력"
        '
        'ctm작업전환2
        '
        Me.ctm작업전환2.Index = 1
        Me.ctm작업전환2.Text = "거래내역불러오.기"
        '
        'ctm작업전환3
        '
        Me.ctm작업전환3.Index = 2
        Me.ctm작업전환3.Text = "새거래입력.(헤더이동)"
        '
        'ctm다시읽기
        '
        Me.ctm다시읽기.Index = 11
        Me.ctm다시읽기.Text = "되돌리기(#U)"
        '
        'ctm리스트취소
        '
        Me.ctm리스트취소.Index = 12
        Me.ctm리스트취소.Text = "리스트취소"
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '전체 시트 속성 설정
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 2
        Me.fpS.RowCount = 20
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.Columns.Get(0).Width = 167.0!
        Me.fpS.Columns.Get(1).Width = 179.0!
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctm회계전표전체
        '
        Me.ctm회계전표전체.Index = 2
        Me.ctm회계전표전체.Text = "회계전표전체"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.ReshowDelay = 100
        '
        'ctm회계전표현라인
        '
        Me.ctm회계전표현라인.Index = 3
        Me.ctm회계전표현라인.Text = "회계전표 현라인"
        '
        'ct기타
        '
        Me.ct기타.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래명세표, Me.ctm일계표인쇄, Me.ctm회계전표전체, Me.ctm회계전표현라인, Me.MenuItem4, Me.ctm단가처리법, Me.ctm전표입력환경, Me.ctm기타취소})
        '
        'ctm거래명세표
        '
        Me.ctm거래명세표.Index = 0
        Me.ctm거래명세표.Text = "거래명세표"
        '
        'ctm일계표인쇄
        '
        Me.ctm일계표인쇄.Index = 1
        Me.ctm일계표인쇄.Text = "일계표인쇄"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'ctm단가처리법
        '
        Me.ctm단가처리법.Index = 5
        Me.ctm단가처리법.Text = "단가처리법"
        '
        'ctm전표입력환경
        '
        Me.ctm전표입력환경.Index = 6
        Me.ctm전표입력환경.Text = "전표입력환경"
        '
        'ctm기타취소
        '
        Me.ctm기타취소.Index = 7
        Me.ctm기타취소.Text = "기타취소"
        '
        'ct최근거래
        '
        Me.ct최근거래.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처최근거래, Me.ctm품목최근거래, Me.ctm거래처품목최근거래, Me.ctm대체거래처최근거래, Me.ctm대체거래처품목최근거래, Me.MenuItem10, Me.ctm거래처원장, Me.ctm품목원장, Me.ctm대체거래처원장, Me.MenuItem11, Me.ctm거래처조회, Me.ctm품목조회, Me.ctm대체거래처조회, Me.MenuItem8, Me.ctm거래처수정, Me.ctm품목수정, Me.ctm대체거래처수정, Me.MenuItem9, Me.ctm전표수정내역조회, Me.ctm전표삭제내역조회, Me.MenuItem5, Me.ctm최근거래취소})
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 0
        Me.ctm거래처최근거래.Text = "거래처최근거래(&A)"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "품목최근거래(&B)"
        '
        'ctm거래처품목최근거래
        '
        Me.ctm거래처품목최근거래.Index = 2
        Me.ctm거래처품목최근거래.Text = "거래처,품목 최근거래(&C)"
        '
        'ctm대체거래처최근거래
        '
        Me.ctm대체거래처최근거래.Index = 3
        Me.ctm대체거래처최근거래.Text = "대체거래처 최근거래(&D)"
        '
        'ctm대체거래처품목최근거래
        '
        Me.ctm대체거래처품목최근거래.Index = 4
        Me.ctm대체거래처품목최근거래.Text = "대체거래처,품목 최근거래(&E)"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 5
        Me.MenuItem10.Text = "-"
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 6
        Me.ctm거래처원장.Text = "거래처원장(&F)"
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 7
        Me.ctm품목원장.Text = "품목원장(&G)"
        '
        'ctm대체거래처원장
        '
        Me.ctm대체거래처원장.Index = 8
        Me.ctm대체거래처원장.Text = "대체거래처원장(&H)"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 9
        Me.MenuItem11.Text = "-"
        '
        'ctm거래처조회
        '
        Me.ctm거래처조회.Index = 10
        Me.ctm거래처조회.Text = "거래처조회(&I)"
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 11
        Me.ctm품목조회.Text = "품목조회(&J)"
        '
        'ctm대체거래처조회
        '
        Me.ctm대체거래처조회.Index = 12
        Me.ctm대체거래처조회.Text = "대체거래처조회(&K)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 13
        Me.MenuItem8.Text = "-"
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 14
        Me.ctm거래처수정.Text = "거래처수정(&L)"
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 15
        Me.ctm품목수정.Text = "품목수정(&M)"
        '
        'ctm대체거래처수정
        '
        Me.ctm대체거래처수정.Index = 16
        Me.ctm대체거래처수정.Text = "대체거래처수정(&N)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 17
        Me.MenuItem9.Text = "-"
        '
        'ctm전표수정내역조회
        '
        Me.ctm전표수정내역조회.Index = 18
        Me.ctm전표수정내역조회.Text = "전표수정내역조회"
        '
        'ctm전표삭제내역조회
        '
        Me.ctm전표삭제내역조회.Index = 19
        Me.ctm전표삭제내역조회.Text = "전표삭제내역조회"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 20
        Me.MenuItem5.Text = "-"
        '
        'ctm최근거래취소
        '
        Me.ctm최근거래취소.Index = 21
        Me.ctm최근거래취소.Text = "최근거래취소"
        '
        'lb대변총계값
        '
        Me.lb대변총계값.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb대변총계값.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb대변총계값.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb대변총계값.ForeColor = System.Drawing.Color.Black
        Me.lb대변총계값.Location = New System.Drawing.Point(672, 312)
        Me.lb대변총계값.Name = "lb대변총계값"
        Me.lb대변총계값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb대변총계값.Size = New System.Drawing.Size(124, 24)
        Me.lb대변총계값.TabIndex = 183
        Me.lb대변총계값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Location = New System.Drawing.Point(596, 352)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(104, 32)
        Me.bt저장.TabIndex = 171
        Me.bt저장.Text = "저장(F11)"
        '
        'lb대변총계제목
        '
        Me.lb대변총계제목.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb대변총계제목.BackColor = System.Drawing.Color.Goldenrod
        Me.lb대변총계제목.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb대변총계제목.Location = New System.Drawing.Point(608, 312)
        Me.lb대변총계제목.Name = "lb대변총계제목"
        Me.lb대변총계제목.Size = New System.Drawing.Size(56, 24)
        Me.lb대변총계제목.TabIndex = 180
        Me.lb대변총계제목.Text = "대변계"
        Me.lb대변총계제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt최근거래
        '
        Me.bt최근거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근거래.BackColor = System.Drawing.Color.Transparent
        Me.bt최근거래.ContextMenu = Me.ct최근거래
        Me.bt최근거래.Location = New System.Drawing.Point(284, 352)
        Me.bt최근거래.Name = "bt최근거래"
        Me.bt최근거래.Size = New System.Drawing.Size(104, 32)
        Me.bt최근거래.TabIndex = 173
        Me.bt최근거래.Text = "최근거래(F7)"
        '
        'lb차변총계제목
        '
        Me.lb차변총계제목.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb차변총계제목.BackColor = System.Drawing.Color.Goldenrod
        Me.lb차변총계제목.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb차변총계제목.Location = New System.Drawing.Point(200, 312)
        Me.lb차변총계제목.Name = "lb차변총계제목"
        Me.lb차변총계제목.Size = New System.Drawing.Size(56, 24)
        Me.lb차변총계제목.TabIndex = 178
        Me.lb차변총계제목.Text = "차변계"
        Me.lb차변총계제목.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Location = New System.Drawing.Point(388, 352)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(104, 32)
        Me.bt삭제.TabIndex = 170
        Me.bt삭제.Text = "삭제(F5)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'bt불러오기
        '
        Me.bt불러오기.BackColor = System.Drawing.Color.Transparent
        Me.bt불러오기.Location = New System.Drawing.Point(408, 7)
        Me.bt불러오기.Name = "bt불러오기"
        Me.bt불러오기.Size = New System.Drawing.Size(92, 28)
        Me.bt불러오기.TabIndex = 153
        Me.bt불러오기.Text = "서류리스트"
        '
        'bt찾기
        '
        Me.bt찾기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt찾기.Location = New System.Drawing.Point(708, 7)
        Me.bt찾기.Name = "bt찾기"
        Me.bt찾기.Size = New System.Drawing.Size(92, 28)
        Me.bt찾기.TabIndex = 156
        Me.bt찾기.Text = "찾기(F12)"
        '
        'UpDownNO
        '
        Me.UpDownNO.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UpDownNO.Location = New System.Drawing.Point(348, 8)
        Me.UpDownNO.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.UpDownNO.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownNO.Name = "UpDownNO"
        Me.UpDownNO.Size = New System.Drawing.Size(56, 22)
        Me.UpDownNO.TabIndex = 154
        Me.UpDownNO.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt신규
        '
        Me.bt신규.BackColor = System.Drawing.Color.Transparent
        Me.bt신규.Location = New System.Drawing.Point(260, 7)
        Me.bt신규.Name = "bt신규"
        Me.bt신규.Size = New System.Drawing.Size(80, 28)
        Me.bt신규.TabIndex = 161
        Me.bt신규.Text = "신규(F3)"
        '
        'bt거래일자
        '
        Me.bt거래일자.BackColor = System.Drawing.Color.Transparent
        Me.bt거래일자.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt거래일자.Location = New System.Drawing.Point(4, 8)
        Me.bt거래일자.Name = "bt거래일자"
        Me.bt거래일자.TabIndex = 158
        Me.bt거래일자.Text = "거래일자"
        Me.bt거래일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt기타
        '
        Me.bt기타.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기타.BackColor = System.Drawing.Color.Transparent
        Me.bt기타.ContextMenu = Me.ct기타
        Me.bt기타.Location = New System.Drawing.Point(492, 352)
        Me.bt기타.Name = "bt기타"
        Me.bt기타.Size = New System.Drawing.Size(104, 32)
        Me.bt기타.TabIndex = 175
        Me.bt기타.Text = "기타(F9)"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Location = New System.Drawing.Point(700, 352)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 32)
        Me.bt종료.TabIndex = 174
        Me.bt종료.Text = "종료(ESC)"
        '
        'lb차변총계값
        '
        Me.lb차변총계값.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb차변총계값.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lb차변총계값.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb차변총계값.Location = New System.Drawing.Point(264, 312)
        Me.lb차변총계값.Name = "lb차변총계값"
        Me.lb차변총계값.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lb차변총계값.Size = New System.Drawing.Size(132, 24)
        Me.lb차변총계값.TabIndex = 181
        Me.lb차변총계값.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(-4, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(812, 3)
        Me.Button1.TabIndex = 194
        Me.Button1.Text = ""
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ""
        Me.Fp2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp2.ContextMenu = Me.ct리스트
        Me.Fp2.Location = New System.Drawing.Point(400, 48)
        Me.Fp2.Name = "Fp2"
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps2})
        Me.Fp2.Size = New System.Drawing.Size(396, 260)
        Me.Fp2.TabIndex = 198
        '
        'Fps2
        '
        Me.Fps2.Reset()
        Me.Fps2.SheetName = "Sheet1"
        '전체 시트 속성 설정
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps2.ColumnCount = 2
        Me.Fps2.RowCount = 20
        Me.Fps2.AutoUpdateNotes = True
        Me.Fps2.Columns.Get(0).Width = 167.0!
        Me.Fps2.Columns.Get(1).Width = 179.0!
        CType(Me.Fps2.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button2
        '
        Me.Button2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(0, 340)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(808, 3)
        Me.Button2.TabIndex = 199
        Me.Button2.Text = ""
        '
        'bt검색2
        '
        Me.bt검색2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt검색2.BackColor = System.Drawing.Color.Goldenrod
        Me.bt검색2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt검색2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색2.Image = CType(resources.GetObject("bt검색2.Image"), System.Drawing.Image)
        Me.bt검색2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색2.Location = New System.Drawing.Point(404, 312)
        Me.bt검색2.Name = "bt검색2"
        Me.bt검색2.Size = New System.Drawing.Size(56, 24)
        Me.bt검색2.TabIndex = 200
        Me.bt검색2.TabStop = False
        Me.bt검색2.Text = "검색"
        Me.bt검색2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dt날짜
        '
        Me.dt날짜.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt날짜.Location = New System.Drawing.Point(84, 6)
        Me.dt날짜.Name = "dt날짜"
        Me.dt날짜.Size = New System.Drawing.Size(164, 26)
        Me.dt날짜.TabIndex = 201
        '
        'JunpoInput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(804, 388)
        Me.Controls.Add(Me.dt날짜)
        Me.Controls.Add(Me.bt검색2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.lb대변총계값)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.lb대변총계제목)
        Me.Controls.Add(Me.bt최근거래)
        Me.Controls.Add(Me.lb차변총계제목)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt불러오기)
        Me.Controls.Add(Me.bt찾기)
        Me.Controls.Add(Me.UpDownNO)
        Me.Controls.Add(Me.bt신규)
        Me.Controls.Add(Me.bt거래일자)
        Me.Controls.Add(Me.bt기타)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.lb차변총계값)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Fp2)
        Me.Name = "JunpoInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "일반전표입력"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
