Partial Class GitaForm
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GitaForm))
        Me.bt6품목처리법 = New System.Windows.Forms.Button
        Me.bt3사용회사등록 = New System.Windows.Forms.Button
        Me.bt5거래처사원처리법 = New System.Windows.Forms.Button
        Me.bt4계정과목관리 = New System.Windows.Forms.Button
        Me.bt2인쇄환경 = New System.Windows.Forms.Button
        Me.bt1수량단가양식 = New System.Windows.Forms.Button
        Me.bt8개별처리사항 = New System.Windows.Forms.Button
        Me.bt7공통처리사항 = New System.Windows.Forms.Button
        Me.bt15기타 = New System.Windows.Forms.Button
        Me.bt온라인주문환경 = New System.Windows.Forms.Button
        Me.bt14출력양식변경 = New System.Windows.Forms.Button
        Me.bt11네트워크승인 = New System.Windows.Forms.Button
        Me.bt13양식지여백주기 = New System.Windows.Forms.Button
        Me.bt12지점자금관리거래처등록 = New System.Windows.Forms.Button
        Me.bt10사용자관리및권한설정 = New System.Windows.Forms.Button
        Me.bt9전표입력환경 = New System.Windows.Forms.Button
        Me.ct계정과목 = New System.Windows.Forms.ContextMenu
        Me.ctm계정과목변경 = New System.Windows.Forms.MenuItem
        Me.ctm계정전기이월수정 = New System.Windows.Forms.MenuItem
        Me.ct기타환경 = New System.Windows.Forms.ContextMenu
        Me.ctm매장선택 = New System.Windows.Forms.MenuItem
        Me.ctm품목정의 = New System.Windows.Forms.MenuItem
        Me.ctm대분류별할인 = New System.Windows.Forms.MenuItem
        Me.ctm기타공통처리 = New System.Windows.Forms.MenuItem
        Me.ctm받을어음할인한도 = New System.Windows.Forms.MenuItem
        Me.ctm현황용거래처 = New System.Windows.Forms.MenuItem
        Me.ctm급여수당항목 = New System.Windows.Forms.MenuItem
        Me.ctmPDA관리 = New System.Windows.Forms.MenuItem
        Me.ctm복수공급자등록및선택 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ctm온라인주문거래처등록 = New System.Windows.Forms.MenuItem
        Me.ctmPDA프린팅서비스 = New System.Windows.Forms.MenuItem
        Me.ctm클라우드이미지관리 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctmKTnewPC폰reg등록 = New System.Windows.Forms.MenuItem
        Me.ctmAnn업데이트 = New System.Windows.Forms.MenuItem
        Me.ctmANN = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctmInfo = New System.Windows.Forms.MenuItem
        Me.ctmASP인증신청 = New System.Windows.Forms.MenuItem
        Me.ctmASP인증서인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm자동이체신청 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm공인인증서업로드 = New System.Windows.Forms.MenuItem
        Me.ctmKicc업데이트 = New System.Windows.Forms.MenuItem
        Me.ctmtest업데이트 = New System.Windows.Forms.MenuItem
        Me.ctmtest회계 = New System.Windows.Forms.MenuItem
        Me.ctmtest스크래핑 = New System.Windows.Forms.MenuItem
        Me.ctmtest알디스계좌조회 = New System.Windows.Forms.MenuItem
        Me.ctmtest알디스카드조회 = New System.Windows.Forms.MenuItem
        Me.ctmDRPOS환경 = New System.Windows.Forms.MenuItem
        Me.ctm쇼핑몰웹서비스테스트 = New System.Windows.Forms.MenuItem
        Me.ctm쇼핑몰연동 = New System.Windows.Forms.MenuItem
        Me.bt스마트폰환경 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.bt자료관리 = New System.Windows.Forms.Button
        Me.CdUnZipNET1 = New CDUnZipNET(Me.components)
        Me.SuspendLayout()
        '
        'bt6품목처리법
        '
        Me.bt6품목처리법.BackColor = System.Drawing.Color.White
        Me.bt6품목처리법.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt6품목처리법.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt6품목처리법.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt6품목처리법.ForeColor = System.Drawing.Color.Black
        Me.bt6품목처리법.Image = CType(resources.GetObject("bt6품목처리법.Image"), System.Drawing.Image)
        Me.bt6품목처리법.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt6품목처리법.Location = New System.Drawing.Point(25, 300)
        Me.bt6품목처리법.Name = "bt6품목처리법"
        Me.bt6품목처리법.Size = New System.Drawing.Size(184, 49)
        Me.bt6품목처리법.TabIndex = 5
        Me.bt6품목처리법.Text = "품목 처리법"
        Me.bt6품목처리법.UseVisualStyleBackColor = False
        '
        'bt3사용회사등록
        '
        Me.bt3사용회사등록.BackColor = System.Drawing.Color.White
        Me.bt3사용회사등록.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt3사용회사등록.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt3사용회사등록.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt3사용회사등록.ForeColor = System.Drawing.Color.Black
        Me.bt3사용회사등록.Image = CType(resources.GetObject("bt3사용회사등록.Image"), System.Drawing.Image)
        Me.bt3사용회사등록.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt3사용회사등록.Location = New System.Drawing.Point(25, 135)
        Me.bt3사용회사등록.Name = "bt3사용회사등록"
        Me.bt3사용회사등록.Size = New System.Drawing.Size(184, 49)
        Me.bt3사용회사등록.TabIndex = 2
        Me.bt3사용회사등록.Text = "사용 회사 등록"
        Me.bt3사용회사등록.UseVisualStyleBackColor = False
        '
        'bt5거래처사원처리법
        '
        Me.bt5거래처사원처리법.BackColor = System.Drawing.Color.White
        Me.bt5거래처사원처리법.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt5거래처사원처리법.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt5거래처사원처리법.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt5거래처사원처리법.ForeColor = System.Drawing.Color.Black
        Me.bt5거래처사원처리법.Image = CType(resources.GetObject("bt5거래처사원처리법.Image"), System.Drawing.Image)
        Me.bt5거래처사원처리법.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt5거래처사원처리법.Location = New System.Drawing.Point(25, 245)
        Me.bt5거래처사원처리법.Name = "bt5거래처사원처리법"
        Me.bt5거래처사원처리법.Size = New System.Drawing.Size(184, 49)
        Me.bt5거래처사원처리법.TabIndex = 4
        Me.bt5거래처사원처리법.Text = "거래처 사원 처리법"
        Me.bt5거래처사원처리법.UseVisualStyleBackColor = False
        '
        'bt4계정과목관리
        '
        Me.bt4계정과목관리.BackColor = System.Drawing.Color.White
        Me.bt4계정과목관리.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt4계정과목관리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt4계정과목관리.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt4계정과목관리.ForeColor = System.Drawing.Color.Black
        Me.bt4계정과목관리.Image = CType(resources.GetObject("bt4계정과목관리.Image"), System.Drawing.Image)
        Me.bt4계정과목관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt4계정과목관리.Location = New System.Drawing.Point(25, 190)
        Me.bt4계정과목관리.Name = "bt4계정과목관리"
        Me.bt4계정과목관리.Size = New System.Drawing.Size(184, 49)
        Me.bt4계정과목관리.TabIndex = 3
        Me.bt4계정과목관리.Text = "계정과목 관리"
        Me.bt4계정과목관리.UseVisualStyleBackColor = False
        '
        'bt2인쇄환경
        '
        Me.bt2인쇄환경.BackColor = System.Drawing.Color.White
        Me.bt2인쇄환경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt2인쇄환경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt2인쇄환경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt2인쇄환경.ForeColor = System.Drawing.Color.Black
        Me.bt2인쇄환경.Image = CType(resources.GetObject("bt2인쇄환경.Image"), System.Drawing.Image)
        Me.bt2인쇄환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt2인쇄환경.Location = New System.Drawing.Point(25, 80)
        Me.bt2인쇄환경.Name = "bt2인쇄환경"
        Me.bt2인쇄환경.Size = New System.Drawing.Size(184, 49)
        Me.bt2인쇄환경.TabIndex = 1
        Me.bt2인쇄환경.Text = "인쇄 환경 설정"
        Me.bt2인쇄환경.UseVisualStyleBackColor = False
        '
        'bt1수량단가양식
        '
        Me.bt1수량단가양식.BackColor = System.Drawing.Color.White
        Me.bt1수량단가양식.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt1수량단가양식.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1수량단가양식.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1수량단가양식.ForeColor = System.Drawing.Color.Black
        Me.bt1수량단가양식.Image = CType(resources.GetObject("bt1수량단가양식.Image"), System.Drawing.Image)
        Me.bt1수량단가양식.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt1수량단가양식.Location = New System.Drawing.Point(25, 25)
        Me.bt1수량단가양식.Name = "bt1수량단가양식"
        Me.bt1수량단가양식.Size = New System.Drawing.Size(184, 49)
        Me.bt1수량단가양식.TabIndex = 0
        Me.bt1수량단가양식.Text = "수량 단가 양식"
        Me.bt1수량단가양식.UseVisualStyleBackColor = False
        '
        'bt8개별처리사항
        '
        Me.bt8개별처리사항.BackColor = System.Drawing.Color.White
        Me.bt8개별처리사항.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt8개별처리사항.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt8개별처리사항.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt8개별처리사항.ForeColor = System.Drawing.Color.Black
        Me.bt8개별처리사항.Image = CType(resources.GetObject("bt8개별처리사항.Image"), System.Drawing.Image)
        Me.bt8개별처리사항.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt8개별처리사항.Location = New System.Drawing.Point(215, 80)
        Me.bt8개별처리사항.Name = "bt8개별처리사항"
        Me.bt8개별처리사항.Size = New System.Drawing.Size(184, 49)
        Me.bt8개별처리사항.TabIndex = 7
        Me.bt8개별처리사항.Text = "개별 처리 사항"
        Me.bt8개별처리사항.UseVisualStyleBackColor = False
        '
        'bt7공통처리사항
        '
        Me.bt7공통처리사항.BackColor = System.Drawing.Color.White
        Me.bt7공통처리사항.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt7공통처리사항.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt7공통처리사항.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt7공통처리사항.ForeColor = System.Drawing.Color.Black
        Me.bt7공통처리사항.Image = CType(resources.GetObject("bt7공통처리사항.Image"), System.Drawing.Image)
        Me.bt7공통처리사항.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt7공통처리사항.Location = New System.Drawing.Point(215, 25)
        Me.bt7공통처리사항.Name = "bt7공통처리사항"
        Me.bt7공통처리사항.Size = New System.Drawing.Size(184, 49)
        Me.bt7공통처리사항.TabIndex = 6
        Me.bt7공통처리사항.Text = "공통 처리 사항"
        Me.bt7공통처리사항.UseVisualStyleBackColor = False
        '
        'bt15기타
        '
        Me.bt15기타.BackColor = System.Drawing.Color.White
        Me.bt15기타.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt15기타.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt15기타.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt15기타.ForeColor = System.Drawing.Color.Black
        Me.bt15기타.Image = CType(resources.GetObject("bt15기타.Image"), System.Drawing.Image)
        Me.bt15기타.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt15기타.Location = New System.Drawing.Point(405, 135)
        Me.bt15기타.Name = "bt15기타"
        Me.bt15기타.Size = New System.Drawing.Size(184, 49)
        Me.bt15기타.TabIndex = 15
        Me.bt15기타.Text = "기타 환경 설정"
        Me.bt15기타.UseVisualStyleBackColor = False
        '
        'bt온라인주문환경
        '
        Me.bt온라인주문환경.BackColor = System.Drawing.Color.White
        Me.bt온라인주문환경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt온라인주문환경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt온라인주문환경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt온라인주문환경.ForeColor = System.Drawing.Color.Black
        Me.bt온라인주문환경.Image = CType(resources.GetObject("bt온라인주문환경.Image"), System.Drawing.Image)
        Me.bt온라인주문환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt온라인주문환경.Location = New System.Drawing.Point(405, 245)
        Me.bt온라인주문환경.Name = "bt온라인주문환경"
        Me.bt온라인주문환경.Size = New System.Drawing.Size(184, 49)
        Me.bt온라인주문환경.TabIndex = 14
        Me.bt온라인주문환경.Text = "온라인 주문 환경"
        Me.bt온라인주문환경.UseVisualStyleBackColor = False
        '
        'bt14출력양식변경
        '
        Me.bt14출력양식변경.BackColor = System.Drawing.Color.White
        Me.bt14출력양식변경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt14출력양식변경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt14출력양식변경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt14출력양식변경.ForeColor = System.Drawing.Color.Black
        Me.bt14출력양식변경.Image = CType(resources.GetObject("bt14출력양식변경.Image"), System.Drawing.Image)
        Me.bt14출력양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt14출력양식변경.Location = New System.Drawing.Point(405, 80)
        Me.bt14출력양식변경.Name = "bt14출력양식변경"
        Me.bt14출력양식변경.Size = New System.Drawing.Size(184, 49)
        Me.bt14출력양식변경.TabIndex = 13
        Me.bt14출력양식변경.Text = "출력 양식 변경"
        Me.bt14출력양식변경.UseVisualStyleBackColor = False
        '
        'bt11네트워크승인
        '
        Me.bt11네트워크승인.BackColor = System.Drawing.Color.White
        Me.bt11네트워크승인.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt11네트워크승인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt11네트워크승인.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt11네트워크승인.ForeColor = System.Drawing.Color.Black
        Me.bt11네트워크승인.Image = CType(resources.GetObject("bt11네트워크승인.Image"), System.Drawing.Image)
        Me.bt11네트워크승인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt11네트워크승인.Location = New System.Drawing.Point(215, 245)
        Me.bt11네트워크승인.Name = "bt11네트워크승인"
        Me.bt11네트워크승인.Size = New System.Drawing.Size(184, 49)
        Me.bt11네트워크승인.TabIndex = 10
        Me.bt11네트워크승인.Text = "Cat&&ISP 관리"
        Me.bt11네트워크승인.UseVisualStyleBackColor = False
        '
        'bt13양식지여백주기
        '
        Me.bt13양식지여백주기.BackColor = System.Drawing.Color.White
        Me.bt13양식지여백주기.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt13양식지여백주기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt13양식지여백주기.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt13양식지여백주기.ForeColor = System.Drawing.Color.Black
        Me.bt13양식지여백주기.Image = CType(resources.GetObject("bt13양식지여백주기.Image"), System.Drawing.Image)
        Me.bt13양식지여백주기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt13양식지여백주기.Location = New System.Drawing.Point(405, 25)
        Me.bt13양식지여백주기.Name = "bt13양식지여백주기"
        Me.bt13양식지여백주기.Size = New System.Drawing.Size(184, 49)
        Me.bt13양식지여백주기.TabIndex = 12
        Me.bt13양식지여백주기.Text = "양식지 여백 주기"
        Me.bt13양식지여백주기.UseVisualStyleBackColor = False
        '
        'bt12지점자금관리거래처등록
        '
        Me.bt12지점자금관리거래처등록.BackColor = System.Drawing.Color.White
        Me.bt12지점자금관리거래처등록.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt12지점자금관리거래처등록.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt12지점자금관리거래처등록.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt12지점자금관리거래처등록.ForeColor = System.Drawing.Color.Black
        Me.bt12지점자금관리거래처등록.Location = New System.Drawing.Point(215, 300)
        Me.bt12지점자금관리거래처등록.Name = "bt12지점자금관리거래처등록"
        Me.bt12지점자금관리거래처등록.Size = New System.Drawing.Size(184, 49)
        Me.bt12지점자금관리거래처등록.TabIndex = 11
        Me.bt12지점자금관리거래처등록.Text = "지점 자금 관리 거래처 등록"
        Me.bt12지점자금관리거래처등록.UseVisualStyleBackColor = False
        '
        'bt10사용자관리및권한설정
        '
        Me.bt10사용자관리및권한설정.BackColor = System.Drawing.Color.White
        Me.bt10사용자관리및권한설정.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt10사용자관리및권한설정.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt10사용자관리및권한설정.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt10사용자관리및권한설정.ForeColor = System.Drawing.Color.Black
        Me.bt10사용자관리및권한설정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt10사용자관리및권한설정.Location = New System.Drawing.Point(215, 190)
        Me.bt10사용자관리및권한설정.Name = "bt10사용자관리및권한설정"
        Me.bt10사용자관리및권한설정.Size = New System.Drawing.Size(184, 49)
        Me.bt10사용자관리및권한설정.TabIndex = 9
        Me.bt10사용자관리및권한설정.Text = "사용자 관리 및 권한 설정"
        Me.bt10사용자관리및권한설정.UseVisualStyleBackColor = False
        '
        'bt9전표입력환경
        '
        Me.bt9전표입력환경.BackColor = System.Drawing.Color.White
        Me.bt9전표입력환경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt9전표입력환경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt9전표입력환경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt9전표입력환경.ForeColor = System.Drawing.Color.Black
        Me.bt9전표입력환경.Image = CType(resources.GetObject("bt9전표입력환경.Image"), System.Drawing.Image)
        Me.bt9전표입력환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt9전표입력환경.Location = New System.Drawing.Point(215, 135)
        Me.bt9전표입력환경.Name = "bt9전표입력환경"
        Me.bt9전표입력환경.Size = New System.Drawing.Size(184, 49)
        Me.bt9전표입력환경.TabIndex = 8
        Me.bt9전표입력환경.Text = "전표 입력 환경"
        Me.bt9전표입력환경.UseVisualStyleBackColor = False
        '
        'ct계정과목
        '
        Me.ct계정과목.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm계정과목변경, Me.ctm계정전기이월수정})
        '
        'ctm계정과목변경
        '
        Me.ctm계정과목변경.Index = 0
        Me.ctm계정과목변경.Text = "계정과목 변경"
        '
        'ctm계정전기이월수정
        '
        Me.ctm계정전기이월수정.Index = 1
        Me.ctm계정전기이월수정.Text = "계정 전기 이월 수정"
        '
        'ct기타환경
        '
        Me.ct기타환경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm매장선택, Me.ctm품목정의, Me.ctm대분류별할인, Me.ctm기타공통처리, Me.ctm받을어음할인한도, Me.ctm현황용거래처, Me.ctm급여수당항목, Me.ctmPDA관리, Me.ctm복수공급자등록및선택, Me.MenuItem5, Me.ctm온라인주문거래처등록, Me.ctmPDA프린팅서비스, Me.ctm클라우드이미지관리, Me.MenuItem3, Me.ctmKTnewPC폰reg등록, Me.ctmAnn업데이트, Me.ctmANN, Me.MenuItem1, Me.ctmInfo, Me.ctmASP인증신청, Me.ctmASP인증서인쇄, Me.ctm자동이체신청, Me.MenuItem2, Me.ctm공인인증서업로드, Me.ctmKicc업데이트, Me.ctmtest업데이트, Me.ctmtest회계, Me.ctmtest스크래핑, Me.ctmtest알디스계좌조회, Me.ctmtest알디스카드조회, Me.ctmDRPOS환경, Me.ctm쇼핑몰웹서비스테스트, Me.ctm쇼핑몰연동})
        '
        'ctm매장선택
        '
        Me.ctm매장선택.Index = 0
        Me.ctm매장선택.Text = "매장 선택"
        '
        'ctm품목정의
        '
        Me.ctm품목정의.Index = 1
        Me.ctm품목정의.Text = "품목 정의"
        '
        'ctm대분류별할인
        '
        Me.ctm대분류별할인.Index = 2
        Me.ctm대분류별할인.Text = "대분류별 할인(할인율 정의)"
        '
        'ctm기타공통처리
        '
        Me.ctm기타공통처리.Index = 3
        Me.ctm기타공통처리.Text = "기타 공통 처리(거래처 할인율 : 등록시 거래처의 기본할인률 설정)"
        '
        'ctm받을어음할인한도
        '
        Me.ctm받을어음할인한도.Index = 4
        Me.ctm받을어음할인한도.Text = "받을어음 할인 한도"
        '
        'ctm현황용거래처
        '
        Me.ctm현황용거래처.Index = 5
        Me.ctm현황용거래처.Text = "현황용 거래처"
        '
        'ctm급여수당항목
        '
        Me.ctm급여수당항목.Index = 6
        Me.ctm급여수당항목.Text = "급여수당항목(기본급여 이외)"
        '
        'ctmPDA관리
        '
        Me.ctmPDA관리.Index = 7
        Me.ctmPDA관리.Text = "PDA관리"
        '
        'ctm복수공급자등록및선택
        '
        Me.ctm복수공급자등록및선택.Index = 8
        Me.ctm복수공급자등록및선택.Text = "상품공급자관리"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 9
        Me.MenuItem5.Text = "-"
        '
        'ctm온라인주문거래처등록
        '
        Me.ctm온라인주문거래처등록.Index = 10
        Me.ctm온라인주문거래처등록.Text = "온라인주문거래처등록"
        '
        'ctmPDA프린팅서비스
        '
        Me.ctmPDA프린팅서비스.Index = 11
        Me.ctmPDA프린팅서비스.Text = "PDA프린팅서비스"
        '
        'ctm클라우드이미지관리
        '
        Me.ctm클라우드이미지관리.Index = 12
        Me.ctm클라우드이미지관리.Text = "클라우드이미지관리(홈페이지용)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 13
        Me.MenuItem3.Text = "-"
        Me.MenuItem3.Visible = False
        '
        'ctmKTnewPC폰reg등록
        '
        Me.ctmKTnewPC폰reg등록.Index = 14
        Me.ctmKTnewPC폰reg등록.Text = "KTnewPC폰reg등록"
        '
        'ctmAnn업데이트
        '
        Me.ctmAnn업데이트.Index = 15
        Me.ctmAnn업데이트.Text = "Kis&Cub 전문가용업데이트실행(주의!)"
        '
        'ctmANN
        '
        Me.ctmANN.Index = 16
        Me.ctmANN.Text = "캣앤아이에스피(CAT&ISP)"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 17
        Me.MenuItem1.Text = "-"
        '
        'ctmInfo
        '
        Me.ctmInfo.Index = 18
        Me.ctmInfo.Text = "Info"
        '
        'ctmASP인증신청
        '
        Me.ctmASP인증신청.Index = 19
        Me.ctmASP인증신청.Text = "ASP인증신청"
        '
        'ctmASP인증서인쇄
        '
        Me.ctmASP인증서인쇄.Index = 20
        Me.ctmASP인증서인쇄.Text = "ASP인증서인쇄"
        '
        'ctm자동이체신청
        '
        Me.ctm자동이체신청.Index = 21
        Me.ctm자동이체신청.Text = "자동이체신청"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 22
        Me.MenuItem2.Text = "-"
        '
        'ctm공인인증서업로드
        '
        Me.ctm공인인증서업로드.Index = 23
        Me.ctm공인인증서업로드.Text = "공인인증서업로드"
        '
        'ctmKicc업데이트
        '
        Me.ctmKicc업데이트.Index = 24
        Me.ctmKicc업데이트.Text = "라마바소프트전문가용업데이트실행(주의!)"
        '
        'ctmtest업데이트
        '
        Me.ctmtest업데이트.Index = 25
        Me.ctmtest업데이트.Text = "라마바소프트테스트용업데이트"
        '
        'ctmtest회계
        '
        Me.ctmtest회계.Index = 26
        Me.ctmtest회계.Text = "회계(테스트중)"
        '
        'ctmtest스크래핑
        '
        Me.ctmtest스크래핑.Index = 27
        Me.ctmtest스크래핑.Text = "스크래핑"
        '
        'ctmtest알디스계좌조회
        '
        Me.ctmtest알디스계좌조회.Index = 28
        Me.ctmtest알디스계좌조회.Text = "알디스계좌조회"
        Me.ctmtest알디스계좌조회.Visible = False
        '
        'ctmtest알디스카드조회
        '
        Me.ctmtest알디스카드조회.Index = 29
        Me.ctmtest알디스카드조회.Text = "알디스카드조회"
        '
        'ctmDRPOS환경
        '
        Me.ctmDRPOS환경.Index = 30
        Me.ctmDRPOS환경.Text = "DRPOS환경"
        '
        'ctm쇼핑몰웹서비스테스트
        '
        Me.ctm쇼핑몰웹서비스테스트.Index = 31
        Me.ctm쇼핑몰웹서비스테스트.Text = "쇼핑몰웹서비스테스트"
        '
        'ctm쇼핑몰연동
        '
        Me.ctm쇼핑몰연동.Index = 32
        Me.ctm쇼핑몰연동.Text = "쇼핑몰연동"
        '
        'bt스마트폰환경
        '
        Me.bt스마트폰환경.BackColor = System.Drawing.Color.White
        Me.bt스마트폰환경.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt스마트폰환경.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt스마트폰환경.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt스마트폰환경.ForeColor = System.Drawing.Color.Black
        Me.bt스마트폰환경.Image = CType(resources.GetObject("bt스마트폰환경.Image"), System.Drawing.Image)
        Me.bt스마트폰환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt스마트폰환경.Location = New System.Drawing.Point(405, 191)
        Me.bt스마트폰환경.Name = "bt스마트폰환경"
        Me.bt스마트폰환경.Size = New System.Drawing.Size(184, 49)
        Me.bt스마트폰환경.TabIndex = 18
        Me.bt스마트폰환경.Text = "스마트폰환경"
        Me.bt스마트폰환경.UseVisualStyleBackColor = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        Me.tmFocus.Interval = 200
        '
        'bt자료관리
        '
        Me.bt자료관리.BackColor = System.Drawing.Color.White
        Me.bt자료관리.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.bt자료관리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt자료관리.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt자료관리.ForeColor = System.Drawing.Color.Black
        Me.bt자료관리.Image = CType(resources.GetObject("bt자료관리.Image"), System.Drawing.Image)
        Me.bt자료관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt자료관리.Location = New System.Drawing.Point(405, 300)
        Me.bt자료관리.Name = "bt자료관리"
        Me.bt자료관리.Size = New System.Drawing.Size(184, 49)
        Me.bt자료관리.TabIndex = 19
        Me.bt자료관리.Text = "자료수집"
        Me.bt자료관리.UseVisualStyleBackColor = False
        '
        'CdUnZipNET1
        '
        Me.CdUnZipNET1.ActionDZ = CdUnZipNet.DUZACTION.DUZ_NONE
        Me.CdUnZipNET1.AllQuiet = False
        Me.CdUnZipNET1.BackgroundProcessFlag = False
        Me.CdUnZipNET1.ConvertLFToCRLFFlag = False
        Me.CdUnZipNET1.DecryptCode = ""
        Me.CdUnZipNET1.DecryptFlag = False
        Me.CdUnZipNET1.Destination = ""
        Me.CdUnZipNET1.DiagnosticFlag = False
        Me.CdUnZipNET1.ErrorCode = CdUnZipNet.UNZIPRESPONSE.UNZR_NONE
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
        Me.CdUnZipNET1.UnzipSubOptions = CdUnZipNet.UNZIPSUBOPTION.DUZ_USO_NONE
        Me.CdUnZipNET1.UnzipSubOptions2 = CdUnZipNet.UNZIPSUBOPTION2.DUZ_USO2_NONE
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
        'GitaForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(614, 373)
        Me.Controls.Add(Me.bt자료관리)
        Me.Controls.Add(Me.bt스마트폰환경)
        Me.Controls.Add(Me.bt15기타)
        Me.Controls.Add(Me.bt온라인주문환경)
        Me.Controls.Add(Me.bt14출력양식변경)
        Me.Controls.Add(Me.bt11네트워크승인)
        Me.Controls.Add(Me.bt13양식지여백주기)
        Me.Controls.Add(Me.bt12지점자금관리거래처등록)
        Me.Controls.Add(Me.bt10사용자관리및권한설정)
        Me.Controls.Add(Me.bt9전표입력환경)
        Me.Controls.Add(Me.bt8개별처리사항)
        Me.Controls.Add(Me.bt7공통처리사항)
        Me.Controls.Add(Me.bt6품목처리법)
        Me.Controls.Add(Me.bt3사용회사등록)
        Me.Controls.Add(Me.bt5거래처사원처리법)
        Me.Controls.Add(Me.bt4계정과목관리)
        Me.Controls.Add(Me.bt2인쇄환경)
        Me.Controls.Add(Me.bt1수량단가양식)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GitaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GITA"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt1수량단가양식 As System.Windows.Forms.Button
    Friend WithEvents bt2인쇄환경 As System.Windows.Forms.Button
    Friend WithEvents bt3사용회사등록 As System.Windows.Forms.Button
    Friend WithEvents bt4계정과목관리 As System.Windows.Forms.Button
    Friend WithEvents bt5거래처사원처리법 As System.Windows.Forms.Button
    Friend WithEvents bt6품목처리법 As System.Windows.Forms.Button
    Friend WithEvents bt7공통처리사항 As System.Windows.Forms.Button
    Friend WithEvents bt8개별처리사항 As System.Windows.Forms.Button
    Friend WithEvents bt9전표입력환경 As System.Windows.Forms.Button
    Friend WithEvents bt10사용자관리및권한설정 As System.Windows.Forms.Button
    Friend WithEvents bt11네트워크승인 As System.Windows.Forms.Button
    Friend WithEvents bt12지점자금관리거래처등록 As System.Windows.Forms.Button
    Friend WithEvents bt13양식지여백주기 As System.Windows.Forms.Button
    Friend WithEvents bt14출력양식변경 As System.Windows.Forms.Button
    Friend WithEvents bt온라인주문환경 As System.Windows.Forms.Button
    Friend WithEvents bt15기타 As System.Windows.Forms.Button
    Friend WithEvents ct계정과목 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm계정과목변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정전기이월수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ct기타환경 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm매장선택 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목정의 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm대분류별할인 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm기타공통처리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm받을어음할인한도 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm현황용거래처 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm급여수당항목 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmPDA관리 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmANN As System.Windows.Forms.MenuItem
    Friend WithEvents ctmAnn업데이트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmASP인증신청 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmASP인증서인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmInfo As System.Windows.Forms.MenuItem
    Friend WithEvents ctm공인인증서업로드 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKicc업데이트 As System.Windows.Forms.MenuItem
    Friend WithEvents bt스마트폰환경 As System.Windows.Forms.Button
    Friend WithEvents ctmPDA프린팅서비스 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmDRPOS환경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm온라인주문거래처등록 As System.Windows.Forms.MenuItem
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents bt자료관리 As System.Windows.Forms.Button
    Friend WithEvents ctmtest업데이트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm자동이체신청 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm쇼핑몰웹서비스테스트 As System.Windows.Forms.MenuItem
    Friend WithEvents CdUnZipNET1 As CDUnZipNET
    Friend WithEvents ctm쇼핑몰연동 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmtest회계 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmKTnewPC폰reg등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmtest스크래핑 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmtest알디스계좌조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmtest알디스카드조회 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm복수공급자등록및선택 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm클라우드이미지관리 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
End Class
