Partial Class WONJANG
    Inherits System.Windows.Forms.Form

    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '호환을 위해 Windows 폼 디자이너에 필요합니다.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd건별처리 As System.Windows.Forms.RadioButton
    Friend WithEvents rd개별처리 As System.Windows.Forms.RadioButton
    Friend WithEvents ck일계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck월계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck전체 As System.Windows.Forms.CheckBox
    Friend WithEvents ck수량 As System.Windows.Forms.CheckBox
    Friend WithEvents ck단가 As System.Windows.Forms.CheckBox
    Friend WithEvents ck금액 As System.Windows.Forms.CheckBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WONJANG))
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb처리 = New System.Windows.Forms.GroupBox
        Me.ck품목별집계 = New System.Windows.Forms.CheckBox
        Me.ck건계출력 = New System.Windows.Forms.CheckBox
        Me.rd건별처리 = New System.Windows.Forms.RadioButton
        Me.rd개별처리 = New System.Windows.Forms.RadioButton
        Me.ck일계출력 = New System.Windows.Forms.CheckBox
        Me.ck월계출력 = New System.Windows.Forms.CheckBox
        Me.gb관리비 = New System.Windows.Forms.GroupBox
        Me.ck현금대체합산 = New System.Windows.Forms.CheckBox
        Me.cb관리비 = New System.Windows.Forms.ComboBox
        Me.rd관리비선택 = New System.Windows.Forms.RadioButton
        Me.rd전체관리비 = New System.Windows.Forms.RadioButton
        Me.ck전체 = New System.Windows.Forms.CheckBox
        Me.ck수량 = New System.Windows.Forms.CheckBox
        Me.ck단가 = New System.Windows.Forms.CheckBox
        Me.ck금액 = New System.Windows.Forms.CheckBox
        Me.ck적요 = New System.Windows.Forms.CheckBox
        Me.ckVAT = New System.Windows.Forms.CheckBox
        Me.ck단가0 = New System.Windows.Forms.CheckBox
        Me.ck로트 = New System.Windows.Forms.CheckBox
        Me.tb로트 = New System.Windows.Forms.TextBox
        Me.tb부가세 = New System.Windows.Forms.TextBox
        Me.tb적요 = New System.Windows.Forms.TextBox
        Me.tb수량 = New System.Windows.Forms.TextBox
        Me.tb단가 = New System.Windows.Forms.TextBox
        Me.tb금액 = New System.Windows.Forms.TextBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.gb장부 = New System.Windows.Forms.GroupBox
        Me.rd기타 = New System.Windows.Forms.RadioButton
        Me.rd매입장 = New System.Windows.Forms.RadioButton
        Me.rd매출장 = New System.Windows.Forms.RadioButton
        Me.ck전체계정 = New System.Windows.Forms.CheckBox
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.gb품목출력범위 = New System.Windows.Forms.GroupBox
        Me.lb품목전체출력 = New System.Windows.Forms.Label
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.bt품명 = New System.Windows.Forms.Button
        Me.ck개별품목 = New System.Windows.Forms.CheckBox
        Me.gb다중조건 = New System.Windows.Forms.GroupBox
        Me.ck수량플러스 = New System.Windows.Forms.CheckBox
        Me.ck부가0아님 = New System.Windows.Forms.CheckBox
        Me.ck수량마이너스 = New System.Windows.Forms.CheckBox
        Me.rdOR = New System.Windows.Forms.RadioButton
        Me.rdAND = New System.Windows.Forms.RadioButton
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.ck개별사원 = New System.Windows.Forms.CheckBox
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.bt사원 = New System.Windows.Forms.Button
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.ck수신처검색 = New System.Windows.Forms.CheckBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.ck발신처검색 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb거래처전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.ck지점거래포함 = New System.Windows.Forms.CheckBox
        Me.lst계정 = New System.Windows.Forms.CheckedListBox
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbTIME = New System.Windows.Forms.Label
        Me.bt더미 = New System.Windows.Forms.Button
        Me.ck외부파일작성용 = New System.Windows.Forms.CheckBox
        Me.Tab지점및옵션 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.bt일괄취소 = New System.Windows.Forms.Button
        Me.bt일괄선택 = New System.Windows.Forms.Button
        Me.gb본지점선택 = New System.Windows.Forms.GroupBox
        Me.rd본지점 = New System.Windows.Forms.RadioButton
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.lst지점 = New System.Windows.Forms.ListView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd소비가기준체크_초과 = New System.Windows.Forms.RadioButton
        Me.rd소비가기준체크_미만 = New System.Windows.Forms.RadioButton
        Me.rd소비가기준체크_동일 = New System.Windows.Forms.RadioButton
        Me.ck소비가기준체크 = New System.Windows.Forms.CheckBox
        Me.ck구분선표시 = New System.Windows.Forms.CheckBox
        Me.gb품목구분 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ck영세 = New System.Windows.Forms.CheckBox
        Me.ck예비 = New System.Windows.Forms.CheckBox
        Me.ck면세 = New System.Windows.Forms.CheckBox
        Me.ck과세 = New System.Windows.Forms.CheckBox
        Me.ck반제품 = New System.Windows.Forms.CheckBox
        Me.ck재공품 = New System.Windows.Forms.CheckBox
        Me.ck부재료 = New System.Windows.Forms.CheckBox
        Me.ck원재료 = New System.Windows.Forms.CheckBox
        Me.ck제품 = New System.Windows.Forms.CheckBox
        Me.ck상품 = New System.Windows.Forms.CheckBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox
        Me.ck제조전표부품표시 = New System.Windows.Forms.CheckBox
        Me.cb양식 = New System.Windows.Forms.ComboBox
        Me.cb이력제 = New System.Windows.Forms.ComboBox
        Me.ck동일품명합산_brinoVia = New System.Windows.Forms.CheckBox
        Me.ck이력제 = New System.Windows.Forms.CheckBox
        Me.cb출고대장_동일품명규격화 = New System.Windows.Forms.ComboBox
        Me.ck견적수발주표시 = New System.Windows.Forms.CheckBox
        Me.gb처리.SuspendLayout()
        Me.gb관리비.SuspendLayout()
        Me.gb장부.SuspendLayout()
        Me.gb품목출력범위.SuspendLayout()
        Me.gb다중조건.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.Tab지점및옵션.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gb본지점선택.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb품목구분.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = ""
        '
        'gb처리
        '
        Me.gb처리.BackColor = System.Drawing.Color.Transparent
        Me.gb처리.Controls.Add(Me.ck품목별집계)
        Me.gb처리.Controls.Add(Me.ck건계출력)
        Me.gb처리.Controls.Add(Me.rd건별처리)
        Me.gb처리.Controls.Add(Me.rd개별처리)
        Me.gb처리.Controls.Add(Me.ck일계출력)
        Me.gb처리.Controls.Add(Me.ck월계출력)
        Me.gb처리.Location = New System.Drawing.Point(8, 48)
        Me.gb처리.Name = ""
        Me.gb처리.Size = New System.Drawing.Size(232, 86)
        Me.gb처리.TabIndex = 3
        Me.gb처리.TabStop = False
        '
        'ck품목별집계
        '
        Me.ck품목별집계.AutoSize = True
        Me.ck품목별집계.BackColor = System.Drawing.Color.Transparent
        Me.ck품목별집계.Location = New System.Drawing.Point(16, 60)
        Me.ck품목별집계.Name = ""
        Me.ck품목별집계.Size = New System.Drawing.Size(120, 16)
        Me.ck품목별집계.TabIndex = 40
        Me.ck품목별집계.Text = ""
        Me.ck품목별집계.UseVisualStyleBackColor = False
        Me.ck품목별집계.Visible = False
        '
        'ck건계출력
        '
        Me.ck건계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck건계출력.Location = New System.Drawing.Point(130, 56)
        Me.ck건계출력.Name = ""
        Me.ck건계출력.Size = New System.Drawing.Size(88, 24)
        Me.ck건계출력.TabIndex = 39
        Me.ck건계출력.Text = ""
        Me.ck건계출력.UseVisualStyleBackColor = False
        '
        'rd건별처리
        '
        Me.rd건별처리.Location = New System.Drawing.Point(130, 15)
        Me.rd건별처리.Name = ""
        Me.rd건별처리.Size = New System.Drawing.Size(80, 24)
        Me.rd건별처리.TabIndex = 4
        Me.rd건별처리.Text = ""
        '
        'rd개별처리
        '
        Me.rd개별처리.Location = New System.Drawing.Point(16, 15)
        Me.rd개별처리.Name = ""
        Me.rd개별처리.Size = New System.Drawing.Size(80, 24)
        Me.rd개별처리.TabIndex = 3
        Me.rd개별처리.Text = ""
        '
        'ck일계출력
        '
        Me.ck일계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck일계출력.Location = New System.Drawing.Point(16, 37)
        Me.ck일계출력.Name = ""
        Me.ck일계출력.Size = New System.Drawing.Size(104, 24)
        Me.ck일계출력.TabIndex = 37
        Me.ck일계출력.Text = ""
        Me.ck일계출력.UseVisualStyleBackColor = False
        '
        'ck월계출력
        '
        Me.ck월계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck월계출력.Location = New System.Drawing.Point(130, 37)
        Me.ck월계출력.Name = ""
        Me.ck월계출력.Size = New System.Drawing.Size(88, 24)
        Me.ck월계출력.TabIndex = 38
        Me.ck월계출력.Text = ""
        Me.ck월계출력.UseVisualStyleBackColor = False
        '
        'gb관리비
        '
        Me.gb관리비.BackColor = System.Drawing.Color.Transparent
        Me.gb관리비.Controls.Add(Me.ck현금대체합산)
        Me.gb관리비.Controls.Add(Me.cb관리비)
        Me.gb관리비.Controls.Add(Me.rd관리비선택)
        Me.gb관리비.Controls.Add(Me.rd전체관리비)
        Me.gb관리비.Location = New System.Drawing.Point(8, 140)
        Me.gb관리비.Name = ""
        Me.gb관리비.Size = New System.Drawing.Size(232, 90)
        Me.gb관리비.TabIndex = 5
        Me.gb관리비.TabStop = False
        Me.gb관리비.Text = ""
        '
        'ck현금대체합산
        '
        Me.ck현금대체합산.BackColor = System.Drawing.Color.Transparent
        Me.ck현금대체합산.Location = New System.Drawing.Point(16, 64)
        Me.ck현금대체합산.Name = ""
        Me.ck현금대체합산.Size = New System.Drawing.Size(144, 24)
        Me.ck현금대체합산.TabIndex = 38
        Me.ck현금대체합산.Text = ""
        Me.ck현금대체합산.UseVisualStyleBackColor = False
        '
        'cb관리비
        '
        Me.cb관리비.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb관리비.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb관리비.Location = New System.Drawing.Point(104, 40)
        Me.cb관리비.Name = ""
        Me.cb관리비.Size = New System.Drawing.Size(112, 20)
        Me.cb관리비.TabIndex = 4
        '
        'rd관리비선택
        '
        Me.rd관리비선택.Location = New System.Drawing.Point(128, 16)
        Me.rd관리비선택.Name = ""
        Me.rd관리비선택.Size = New System.Drawing.Size(80, 24)
        Me.rd관리비선택.TabIndex = 3
        Me.rd관리비선택.Text = ""
        '
        'rd전체관리비
        '
        Me.rd전체관리비.Location = New System.Drawing.Point(16, 16)
        Me.rd전체관리비.Name = ""
        Me.rd전체관리비.Size = New System.Drawing.Size(80, 24)
        Me.rd전체관리비.TabIndex = 2
        Me.rd전체관리비.Text = ""
        '
        'ck전체
        '
        Me.ck전체.Location = New System.Drawing.Point(16, 16)
        Me.ck전체.Name = ""
        Me.ck전체.Size = New System.Drawing.Size(56, 24)
        Me.ck전체.TabIndex = 40
        Me.ck전체.Text = ""
        '
        'ck수량
        '
        Me.ck수량.Location = New System.Drawing.Point(16, 64)
        Me.ck수량.Name = ""
        Me.ck수량.Size = New System.Drawing.Size(56, 24)
        Me.ck수량.TabIndex = 41
        Me.ck수량.Text = ""
        '
        'ck단가
        '
        Me.ck단가.Location = New System.Drawing.Point(16, 40)
        Me.ck단가.Name = ""
        Me.ck단가.Size = New System.Drawing.Size(56, 24)
        Me.ck단가.TabIndex = 42
        Me.ck단가.Text = ""
        '
        'ck금액
        '
        Me.ck금액.Location = New System.Drawing.Point(16, 88)
        Me.ck금액.Name = ""
        Me.ck금액.Size = New System.Drawing.Size(56, 24)
        Me.ck금액.TabIndex = 43
        Me.ck금액.Text = ""
        '
        'ck적요
        '
        Me.ck적요.Location = New System.Drawing.Point(16, 138)
        Me.ck적요.Name = ""
        Me.ck적요.Size = New System.Drawing.Size(80, 24)
        Me.ck적요.TabIndex = 45
        Me.ck적요.Text = ""
        '
        'ckVAT
        '
        Me.ckVAT.Location = New System.Drawing.Point(16, 112)
        Me.ckVAT.Name = ""
        Me.ckVAT.Size = New System.Drawing.Size(56, 24)
        Me.ckVAT.TabIndex = 47
        Me.ckVAT.Text = ""
        '
        'ck단가0
        '
        Me.ck단가0.Location = New System.Drawing.Point(16, 209)
        Me.ck단가0.Name = ""
        Me.ck단가0.Size = New System.Drawing.Size(104, 20)
        Me.ck단가0.TabIndex = 48
        Me.ck단가0.Text = ""
        '
        'ck로트
        '
        Me.ck로트.Location = New System.Drawing.Point(16, 184)
        Me.ck로트.Name = ""
        Me.ck로트.Size = New System.Drawing.Size(80, 24)
        Me.ck로트.TabIndex = 49
        Me.ck로트.Text = ""
        '
        'tb로트
        '
        Me.tb로트.Location = New System.Drawing.Point(96, 186)
        Me.tb로트.Name = ""
        Me.tb로트.Size = New System.Drawing.Size(136, 21)
        Me.tb로트.TabIndex = 51
        '
        'tb부가세
        '
        Me.tb부가세.Location = New System.Drawing.Point(96, 114)
        Me.tb부가세.Name = ""
        Me.tb부가세.Size = New System.Drawing.Size(136, 21)
        Me.tb부가세.TabIndex = 52
        '
        'tb적요
        '
        Me.tb적요.Location = New System.Drawing.Point(96, 138)
        Me.tb적요.Name = ""
        Me.tb적요.Size = New System.Drawing.Size(136, 21)
        Me.tb적요.TabIndex = 54
        '
        'tb수량
        '
        Me.tb수량.Location = New System.Drawing.Point(96, 66)
        Me.tb수량.Name = ""
        Me.tb수량.Size = New System.Drawing.Size(136, 21)
        Me.tb수량.TabIndex = 55
        '
        'tb단가
        '
        Me.tb단가.Location = New System.Drawing.Point(96, 42)
        Me.tb단가.Name = ""
        Me.tb단가.Size = New System.Drawing.Size(136, 21)
        Me.tb단가.TabIndex = 56
        '
        'tb금액
        '
        Me.tb금액.Location = New System.Drawing.Point(96, 90)
        Me.tb금액.Name = ""
        Me.tb금액.Size = New System.Drawing.Size(136, 21)
        Me.tb금액.TabIndex = 57
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(648, 10)
        Me.bt양식변경.Name = ""
        Me.bt양식변경.Size = New System.Drawing.Size(112, 40)
        Me.bt양식변경.TabIndex = 63
        Me.bt양식변경.Text = ""
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'gb장부
        '
        Me.gb장부.BackColor = System.Drawing.Color.Transparent
        Me.gb장부.Controls.Add(Me.rd기타)
        Me.gb장부.Controls.Add(Me.rd매입장)
        Me.gb장부.Controls.Add(Me.rd매출장)
        Me.gb장부.Location = New System.Drawing.Point(8, 4)
        Me.gb장부.Name = ""
        Me.gb장부.Size = New System.Drawing.Size(232, 40)
        Me.gb장부.TabIndex = 5
        Me.gb장부.TabStop = False
        '
        'rd기타
        '
        Me.rd기타.Location = New System.Drawing.Point(160, 13)
        Me.rd기타.Name = ""
        Me.rd기타.Size = New System.Drawing.Size(56, 24)
        Me.rd기타.TabIndex = 5
        Me.rd기타.Text = ""
        '
        'rd매입장
        '
        Me.rd매입장.Location = New System.Drawing.Point(88, 13)
        Me.rd매입장.Name = ""
        Me.rd매입장.Size = New System.Drawing.Size(72, 24)
        Me.rd매입장.TabIndex = 4
        Me.rd매입장.Text = ""
        '
        'rd매출장
        '
        Me.rd매출장.Location = New System.Drawing.Point(16, 13)
        Me.rd매출장.Name = ""
        Me.rd매출장.Size = New System.Drawing.Size(64, 24)
        Me.rd매출장.TabIndex = 3
        Me.rd매출장.Text = ""
        '
        'ck전체계정
        '
        Me.ck전체계정.BackColor = System.Drawing.Color.Transparent
        Me.ck전체계정.Location = New System.Drawing.Point(8, 493)
        Me.ck전체계정.Name = ""
        Me.ck전체계정.Size = New System.Drawing.Size(80, 24)
        Me.ck전체계정.TabIndex = 67
        Me.ck전체계정.Text = ""
        Me.ck전체계정.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(760, 10)
        Me.bt인쇄.Name = ""
        Me.bt인쇄.Size = New System.Drawing.Size(112, 40)
        Me.bt인쇄.TabIndex = 69
        Me.bt인쇄.Text = ""
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(760, 51)
        Me.bt종료.Name = ""
        Me.bt종료.Size = New System.Drawing.Size(112, 40)
        Me.bt종료.TabIndex = 68
        Me.bt종료.TabStop = False
        Me.bt종료.Text = ""
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'gb품목출력범위
        '
        Me.gb품목출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb품목출력범위.Controls.Add(Me.lb품목전체출력)
        Me.gb품목출력범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목출력범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목출력범위.Controls.Add(Me.Label3)
        Me.gb품목출력범위.Controls.Add(Me.Label5)
        Me.gb품목출력범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목출력범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목출력범위.Controls.Add(Me.bt품명)
        Me.gb품목출력범위.Controls.Add(Me.ck개별품목)
        Me.gb품목출력범위.Location = New System.Drawing.Point(648, 367)
        Me.gb품목출력범위.Name = ""
        Me.gb품목출력범위.Size = New System.Drawing.Size(224, 152)
        Me.gb품목출력범위.TabIndex = 70
        Me.gb품목출력범위.TabStop = False
        Me.gb품목출력범위.Text = ""
        '
        'lb품목전체출력
        '
        Me.lb품목전체출력.AutoSize = True
        Me.lb품목전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb품목전체출력.Location = New System.Drawing.Point(112, 134)
        Me.lb품목전체출력.Name = ""
        Me.lb품목전체출력.Size = New System.Drawing.Size(97, 12)
        Me.lb품목전체출력.TabIndex = 80
        Me.lb품목전체출력.Text = ""
        Me.lb품목전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 76)
        Me.tb품목시작범위.Name = ""
        Me.tb품목시작범위.Size = New System.Drawing.Size(160, 21)
        Me.tb품목시작범위.TabIndex = 76
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(16, 100)
        Me.tb품목끝범위.Name = ""
        Me.tb품목끝범위.Size = New System.Drawing.Size(160, 21)
        Me.tb품목끝범위.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(177, 109)
        Me.Label3.Name = ""
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(177, 81)
        Me.Label5.Name = ""
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 16)
        Me.cb품목정렬.Name = ""
        Me.cb품목정렬.Size = New System.Drawing.Size(200, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(85, 41)
        Me.bt출력대분류.Name = ""
        Me.bt출력대분류.Size = New System.Drawing.Size(131, 28)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = ""
        Me.bt출력대분류.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt품명
        '
        Me.bt품명.Location = New System.Drawing.Point(15, 41)
        Me.bt품명.Name = ""
        Me.bt품명.Size = New System.Drawing.Size(64, 28)
        Me.bt품명.TabIndex = 105
        Me.bt품명.Text = ""
        '
        'ck개별품목
        '
        Me.ck개별품목.BackColor = System.Drawing.Color.Transparent
        Me.ck개별품목.Location = New System.Drawing.Point(16, 129)
        Me.ck개별품목.Name = ""
        Me.ck개별품목.Size = New System.Drawing.Size(80, 24)
        Me.ck개별품목.TabIndex = 107
        Me.ck개별품목.Text = ""
        Me.ck개별품목.UseVisualStyleBackColor = False
        '
        'gb다중조건
        '
        Me.gb다중조건.BackColor = System.Drawing.Color.Transparent
        Me.gb다중조건.Controls.Add(Me.ck수량플러스)
        Me.gb다중조건.Controls.Add(Me.ck부가0아님)
        Me.gb다중조건.Controls.Add(Me.ck수량마이너스)
        Me.gb다중조건.Controls.Add(Me.rdOR)
        Me.gb다중조건.Controls.Add(Me.ck로트)
        Me.gb다중조건.Controls.Add(Me.tb로트)
        Me.gb다중조건.Controls.Add(Me.ck단가)
        Me.gb다중조건.Controls.Add(Me.tb부가세)
        Me.gb다중조건.Controls.Add(Me.ck전체)
        Me.gb다중조건.Controls.Add(Me.tb적요)
        Me.gb다중조건.Controls.Add(Me.ck수량)
        Me.gb다중조건.Controls.Add(Me.ck금액)
        Me.gb다중조건.Controls.Add(Me.tb수량)
        Me.gb다중조건.Controls.Add(Me.ck적요)
        Me.gb다중조건.Controls.Add(Me.tb단가)
        Me.gb다중조건.Controls.Add(Me.ckVAT)
        Me.gb다중조건.Controls.Add(Me.ck단가0)
        Me.gb다중조건.Controls.Add(Me.tb금액)
        Me.gb다중조건.Controls.Add(Me.rdAND)
        Me.gb다중조건.Location = New System.Drawing.Point(248, 8)
        Me.gb다중조건.Name = ""
        Me.gb다중조건.Size = New System.Drawing.Size(248, 239)
        Me.gb다중조건.TabIndex = 71
        Me.gb다중조건.TabStop = False
        Me.gb다중조건.Text = ""
        '
        'ck수량플러스
        '
        Me.ck수량플러스.Location = New System.Drawing.Point(126, 162)
        Me.ck수량플러스.Name = ""
        Me.ck수량플러스.Size = New System.Drawing.Size(104, 24)
        Me.ck수량플러스.TabIndex = 61
        Me.ck수량플러스.Text = ""
        '
        'ck부가0아님
        '
        Me.ck부가0아님.Location = New System.Drawing.Point(126, 209)
        Me.ck부가0아님.Name = ""
        Me.ck부가0아님.Size = New System.Drawing.Size(111, 20)
        Me.ck부가0아님.TabIndex = 60
        Me.ck부가0아님.Text = ""
        '
        'ck수량마이너스
        '
        Me.ck수량마이너스.Location = New System.Drawing.Point(16, 162)
        Me.ck수량마이너스.Name = ""
        Me.ck수량마이너스.Size = New System.Drawing.Size(104, 24)
        Me.ck수량마이너스.TabIndex = 59
        Me.ck수량마이너스.Text = ""
        '
        'rdOR
        '
        Me.rdOR.Location = New System.Drawing.Point(192, 16)
        Me.rdOR.Name = ""
        Me.rdOR.Size = New System.Drawing.Size(40, 24)
        Me.rdOR.TabIndex = 58
        Me.rdOR.Text = ""
        '
        'rdAND
        '
        Me.rdAND.Checked = True
        Me.rdAND.Location = New System.Drawing.Point(144, 16)
        Me.rdAND.Name = ""
        Me.rdAND.Size = New System.Drawing.Size(48, 24)
        Me.rdAND.TabIndex = 6
        Me.rdAND.TabStop = True
        Me.rdAND.Text = ""
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb사원출력범위.Controls.Add(Me.ck개별사원)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label2)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.Label6)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Controls.Add(Me.bt사원)
        Me.gb사원출력범위.Location = New System.Drawing.Point(248, 253)
        Me.gb사원출력범위.Name = ""
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb사원출력범위.TabIndex = 100
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = ""
        '
        'ck개별사원
        '
        Me.ck개별사원.BackColor = System.Drawing.Color.Transparent
        Me.ck개별사원.Location = New System.Drawing.Point(88, 68)
        Me.ck개별사원.Name = ""
        Me.ck개별사원.Size = New System.Drawing.Size(104, 24)
        Me.ck개별사원.TabIndex = 106
        Me.ck개별사원.Text = ""
        Me.ck개별사원.UseVisualStyleBackColor = False
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(86, 100)
        Me.lb사원전체출력.Name = ""
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = ""
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 100)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 42)
        Me.Label4.Name = ""
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 42)
        Me.Label6.Name = ""
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 18)
        Me.tb사원끝범위.Name = ""
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 18)
        Me.tb사원시작범위.Name = ""
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = ""
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(8, 48)
        Me.bt사원.Name = ""
        Me.bt사원.Size = New System.Drawing.Size(64, 40)
        Me.bt사원.TabIndex = 77
        Me.bt사원.Text = ""
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.ck수신처검색)
        Me.gb출력범위.Controls.Add(Me.bt거래처)
        Me.gb출력범위.Controls.Add(Me.ck발신처검색)
        Me.gb출력범위.Controls.Add(Me.Label7)
        Me.gb출력범위.Controls.Add(Me.Label8)
        Me.gb출력범위.Controls.Add(Me.Label9)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.ck개별거래처)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 253)
        Me.gb출력범위.Name = ""
        Me.gb출력범위.Size = New System.Drawing.Size(232, 152)
        Me.gb출력범위.TabIndex = 101
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = ""
        '
        'ck수신처검색
        '
        Me.ck수신처검색.Location = New System.Drawing.Point(164, 74)
        Me.ck수신처검색.Name = ""
        Me.ck수신처검색.Size = New System.Drawing.Size(60, 21)
        Me.ck수신처검색.TabIndex = 164
        Me.ck수신처검색.Text = ""
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(8, 48)
        Me.bt거래처.Name = ""
        Me.bt거래처.Size = New System.Drawing.Size(64, 40)
        Me.bt거래처.TabIndex = 76
        Me.bt거래처.Text = ""
        '
        'ck발신처검색
        '
        Me.ck발신처검색.BackColor = System.Drawing.Color.Transparent
        Me.ck발신처검색.Location = New System.Drawing.Point(164, 57)
        Me.ck발신처검색.Name = ""
        Me.ck발신처검색.Size = New System.Drawing.Size(65, 21)
        Me.ck발신처검색.TabIndex = 163
        Me.ck발신처검색.Text = ""
        Me.ck발신처검색.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 100)
        Me.Label7.Name = ""
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = ""
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 42)
        Me.Label8.Name = ""
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(192, 42)
        Me.Label9.Name = ""
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(120, 18)
        Me.tb거래처끝범위.Name = ""
        Me.tb거래처끝범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 18)
        Me.tb거래처시작범위.Name = ""
        Me.tb거래처시작범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(72, 100)
        Me.lb거래처전체출력.Name = ""
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = ""
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = ""
        Me.cb거래처정렬.Size = New System.Drawing.Size(216, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'ck개별거래처
        '
        Me.ck개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.ck개별거래처.Location = New System.Drawing.Point(76, 76)
        Me.ck개별거래처.Name = ""
        Me.ck개별거래처.Size = New System.Drawing.Size(89, 16)
        Me.ck개별거래처.TabIndex = 105
        Me.ck개별거래처.Text = ""
        Me.ck개별거래처.UseVisualStyleBackColor = False
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label10)
        Me.gb출력기간.Location = New System.Drawing.Point(128, 8)
        Me.gb출력기간.Name = ""
        Me.gb출력기간.Size = New System.Drawing.Size(411, 71)
        Me.gb출력기간.TabIndex = 102
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = ""
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(161, 43)
        Me.bt전일.Name = ""
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 165
        Me.bt전일.Text = ""
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(12, 43)
        Me.bt전년.Name = ""
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 77
        Me.bt전년.Text = ""
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(112, 43)
        Me.bt전주.Name = ""
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 164
        Me.bt전주.Text = ""
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(358, 43)
        Me.bt금년.Name = ""
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 76
        Me.bt금년.Text = ""
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(260, 43)
        Me.bt금주.Name = ""
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 75
        Me.bt금주.Text = ""
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(63, 43)
        Me.bt전월.Name = ""
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 74
        Me.bt전월.Text = ""
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(308, 43)
        Me.bt금월.Name = ""
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 73
        Me.bt금월.Text = ""
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(210, 43)
        Me.bt오늘.Name = ""
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 72
        Me.bt오늘.Text = ""
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(358, 20)
        Me.ck오늘.Name = ""
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = ""
        '
        'dt2
        '
        Me.dt2.CustomFormat = ""
        Me.dt2.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(201, 14)
        Me.dt2.Name = ""
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(13, 14)
        Me.dt1.Name = ""
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 19)
        Me.Label10.Name = ""
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = ""
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ck지점거래포함
        '
        Me.ck지점거래포함.BackColor = System.Drawing.Color.Transparent
        Me.ck지점거래포함.Location = New System.Drawing.Point(663, 130)
        Me.ck지점거래포함.Name = ""
        Me.ck지점거래포함.Size = New System.Drawing.Size(184, 20)
        Me.ck지점거래포함.TabIndex = 103
        Me.ck지점거래포함.Text = ""
        Me.ck지점거래포함.UseVisualStyleBackColor = False
        '
        'lst계정
        '
        Me.lst계정.CheckOnClick = True
        Me.lst계정.Location = New System.Drawing.Point(8, 32)
        Me.lst계정.Name = ""
        Me.lst계정.Size = New System.Drawing.Size(112, 452)
        Me.lst계정.TabIndex = 104
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(816, 523)
        Me.lbPer.Name = ""
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 106
        Me.lbPer.Text = ""
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 529)
        Me.PBar1.Name = ""
        Me.PBar1.Size = New System.Drawing.Size(800, 23)
        Me.PBar1.TabIndex = 105
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(808, 537)
        Me.lbTIME.Name = ""
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 123
        Me.lbTIME.Text = ""
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(566, 38)
        Me.bt더미.Name = ""
        Me.bt더미.Size = New System.Drawing.Size(46, 23)
        Me.bt더미.TabIndex = 124
        Me.bt더미.Text = ""
        Me.bt더미.Visible = False
        '
        'ck외부파일작성용
        '
        Me.ck외부파일작성용.BackColor = System.Drawing.Color.Transparent
        Me.ck외부파일작성용.Location = New System.Drawing.Point(663, 108)
        Me.ck외부파일작성용.Name = ""
        Me.ck외부파일작성용.Size = New System.Drawing.Size(112, 20)
        Me.ck외부파일작성용.TabIndex = 125
        Me.ck외부파일작성용.Text = ""
        Me.ck외부파일작성용.UseVisualStyleBackColor = False
        '
        'Tab지점및옵션
        '
        Me.Tab지점및옵션.Controls.Add(Me.TabPage1)
        Me.Tab지점및옵션.Controls.Add(Me.TabPage2)
        Me.Tab지점및옵션.Controls.Add(Me.TabPage3)
        Me.Tab지점및옵션.Location = New System.Drawing.Point(128, 85)
        Me.Tab지점및옵션.Name = ""
        Me.Tab지점및옵션.SelectedIndex = 0
        Me.Tab지점및옵션.Size = New System.Drawing.Size(512, 437)
        Me.Tab지점및옵션.TabIndex = 126
        Me.Tab지점및옵션.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.gb처리)
        Me.TabPage1.Controls.Add(Me.gb관리비)
        Me.TabPage1.Controls.Add(Me.gb장부)
        Me.TabPage1.Controls.Add(Me.gb출력범위)
        Me.TabPage1.Controls.Add(Me.gb다중조건)
        Me.TabPage1.Controls.Add(Me.gb사원출력범위)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = ""
        Me.TabPage1.Size = New System.Drawing.Size(504, 411)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.bt일괄취소)
        Me.TabPage2.Controls.Add(Me.bt일괄선택)
        Me.TabPage2.Controls.Add(Me.gb본지점선택)
        Me.TabPage2.Controls.Add(Me.lst지점)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = ""
        Me.TabPage2.Size = New System.Drawing.Size(504, 411)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'bt일괄취소
        '
        Me.bt일괄취소.Location = New System.Drawing.Point(8, 160)
        Me.bt일괄취소.Name = ""
        Me.bt일괄취소.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄취소.TabIndex = 3
        Me.bt일괄취소.Text = ""
        '
        'bt일괄선택
        '
        Me.bt일괄선택.Location = New System.Drawing.Point(8, 120)
        Me.bt일괄선택.Name = ""
        Me.bt일괄선택.Size = New System.Drawing.Size(120, 32)
        Me.bt일괄선택.TabIndex = 2
        Me.bt일괄선택.Text = ""
        '
        'gb본지점선택
        '
        Me.gb본지점선택.Controls.Add(Me.rd본지점)
        Me.gb본지점선택.Controls.Add(Me.rd지점)
        Me.gb본지점선택.Controls.Add(Me.rd본사)
        Me.gb본지점선택.Location = New System.Drawing.Point(8, 8)
        Me.gb본지점선택.Name = ""
        Me.gb본지점선택.Size = New System.Drawing.Size(120, 96)
        Me.gb본지점선택.TabIndex = 1
        Me.gb본지점선택.TabStop = False
        Me.gb본지점선택.Text = ""
        '
        'rd본지점
        '
        Me.rd본지점.Location = New System.Drawing.Point(8, 64)
        Me.rd본지점.Name = ""
        Me.rd본지점.Size = New System.Drawing.Size(104, 24)
        Me.rd본지점.TabIndex = 2
        Me.rd본지점.Text = ""
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(8, 40)
        Me.rd지점.Name = ""
        Me.rd지점.Size = New System.Drawing.Size(104, 24)
        Me.rd지점.TabIndex = 1
        Me.rd지점.Text = ""
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(8, 16)
        Me.rd본사.Name = ""
        Me.rd본사.Size = New System.Drawing.Size(104, 24)
        Me.rd본사.TabIndex = 0
        Me.rd본사.Text = ""
        '
        'lst지점
        '
        Me.lst지점.Location = New System.Drawing.Point(136, 16)
        Me.lst지점.Name = ""
        Me.lst지점.Size = New System.Drawing.Size(208, 328)
        Me.lst지점.TabIndex = 11
        Me.lst지점.UseCompatibleStateImageBehavior = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.ck소비가기준체크)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = ""
        Me.TabPage3.Size = New System.Drawing.Size(504, 411)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = ""
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.rd소비가기준체크_초과)
        Me.GroupBox2.Controls.Add(Me.rd소비가기준체크_미만)
        Me.GroupBox2.Controls.Add(Me.rd소비가기준체크_동일)
        Me.GroupBox2.Location = New System.Drawing.Point(138, 10)
        Me.GroupBox2.Name = ""
        Me.GroupBox2.Size = New System.Drawing.Size(177, 46)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        '
        'rd소비가기준체크_초과
        '
        Me.rd소비가기준체크_초과.AutoSize = True
        Me.rd소비가기준체크_초과.Location = New System.Drawing.Point(118, 20)
        Me.rd소비가기준체크_초과.Name = ""
        Me.rd소비가기준체크_초과.Size = New System.Drawing.Size(47, 16)
        Me.rd소비가기준체크_초과.TabIndex = 5
        Me.rd소비가기준체크_초과.Text = ""
        '
        'rd소비가기준체크_미만
        '
        Me.rd소비가기준체크_미만.AutoSize = True
        Me.rd소비가기준체크_미만.Location = New System.Drawing.Point(67, 20)
        Me.rd소비가기준체크_미만.Name = ""
        Me.rd소비가기준체크_미만.Size = New System.Drawing.Size(47, 16)
        Me.rd소비가기준체크_미만.TabIndex = 4
        Me.rd소비가기준체크_미만.Text = ""
        '
        'rd소비가기준체크_동일
        '
        Me.rd소비가기준체크_동일.AutoSize = True
        Me.rd소비가기준체크_동일.Checked = True
        Me.rd소비가기준체크_동일.Location = New System.Drawing.Point(14, 20)
        Me.rd소비가기준체크_동일.Name = ""
        Me.rd소비가기준체크_동일.Size = New System.Drawing.Size(47, 16)
        Me.rd소비가기준체크_동일.TabIndex = 3
        Me.rd소비가기준체크_동일.TabStop = True
        Me.rd소비가기준체크_동일.Text = ""
        '
        'ck소비가기준체크
        '
        Me.ck소비가기준체크.AutoSize = True
        Me.ck소비가기준체크.BackColor = System.Drawing.Color.Transparent
        Me.ck소비가기준체크.Location = New System.Drawing.Point(23, 30)
        Me.ck소비가기준체크.Name = ""
        Me.ck소비가기준체크.Size = New System.Drawing.Size(108, 16)
        Me.ck소비가기준체크.TabIndex = 37
        Me.ck소비가기준체크.Text = ""
        Me.ck소비가기준체크.UseVisualStyleBackColor = False
        '
        'ck구분선표시
        '
        Me.ck구분선표시.BackColor = System.Drawing.Color.Transparent
        Me.ck구분선표시.Location = New System.Drawing.Point(775, 108)
        Me.ck구분선표시.Name = ""
        Me.ck구분선표시.Size = New System.Drawing.Size(96, 20)
        Me.ck구분선표시.TabIndex = 127
        Me.ck구분선표시.Text = ""
        Me.ck구분선표시.UseVisualStyleBackColor = False
        '
        'gb품목구분
        '
        Me.gb품목구분.Controls.Add(Me.GroupBox1)
        Me.gb품목구분.Controls.Add(Me.ck영세)
        Me.gb품목구분.Controls.Add(Me.ck예비)
        Me.gb품목구분.Controls.Add(Me.ck면세)
        Me.gb품목구분.Controls.Add(Me.ck과세)
        Me.gb품목구분.Controls.Add(Me.ck반제품)
        Me.gb품목구분.Controls.Add(Me.ck재공품)
        Me.gb품목구분.Controls.Add(Me.ck부재료)
        Me.gb품목구분.Controls.Add(Me.ck원재료)
        Me.gb품목구분.Controls.Add(Me.ck제품)
        Me.gb품목구분.Controls.Add(Me.ck상품)
        Me.gb품목구분.Location = New System.Drawing.Point(648, 256)
        Me.gb품목구분.Name = ""
        Me.gb품목구분.Size = New System.Drawing.Size(224, 104)
        Me.gb품목구분.TabIndex = 128
        Me.gb품목구분.TabStop = False
        Me.gb품목구분.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(16, 62)
        Me.GroupBox1.Name = ""
        Me.GroupBox1.Size = New System.Drawing.Size(200, 8)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'ck영세
        '
        Me.ck영세.Checked = True
        Me.ck영세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck영세.Location = New System.Drawing.Point(112, 77)
        Me.ck영세.Name = ""
        Me.ck영세.Size = New System.Drawing.Size(48, 24)
        Me.ck영세.TabIndex = 9
        Me.ck영세.Text = ""
        '
        'ck예비
        '
        Me.ck예비.Checked = True
        Me.ck예비.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck예비.Location = New System.Drawing.Point(160, 77)
        Me.ck예비.Name = ""
        Me.ck예비.Size = New System.Drawing.Size(48, 24)
        Me.ck예비.TabIndex = 8
        Me.ck예비.Text = ""
        '
        'ck면세
        '
        Me.ck면세.Checked = True
        Me.ck면세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck면세.Location = New System.Drawing.Point(64, 77)
        Me.ck면세.Name = ""
        Me.ck면세.Size = New System.Drawing.Size(48, 24)
        Me.ck면세.TabIndex = 7
        Me.ck면세.Text = ""
        '
        'ck과세
        '
        Me.ck과세.Checked = True
        Me.ck과세.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck과세.Location = New System.Drawing.Point(16, 77)
        Me.ck과세.Name = ""
        Me.ck과세.Size = New System.Drawing.Size(48, 24)
        Me.ck과세.TabIndex = 6
        Me.ck과세.Text = ""
        '
        'ck반제품
        '
        Me.ck반제품.Checked = True
        Me.ck반제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck반제품.Location = New System.Drawing.Point(144, 44)
        Me.ck반제품.Name = ""
        Me.ck반제품.Size = New System.Drawing.Size(64, 20)
        Me.ck반제품.TabIndex = 5
        Me.ck반제품.Text = ""
        '
        'ck재공품
        '
        Me.ck재공품.Checked = True
        Me.ck재공품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck재공품.Location = New System.Drawing.Point(80, 44)
        Me.ck재공품.Name = ""
        Me.ck재공품.Size = New System.Drawing.Size(64, 20)
        Me.ck재공품.TabIndex = 4
        Me.ck재공품.Text = ""
        '
        'ck부재료
        '
        Me.ck부재료.Checked = True
        Me.ck부재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck부재료.Location = New System.Drawing.Point(16, 44)
        Me.ck부재료.Name = ""
        Me.ck부재료.Size = New System.Drawing.Size(64, 20)
        Me.ck부재료.TabIndex = 3
        Me.ck부재료.Text = ""
        '
        'ck원재료
        '
        Me.ck원재료.Checked = True
        Me.ck원재료.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck원재료.Location = New System.Drawing.Point(144, 20)
        Me.ck원재료.Name = ""
        Me.ck원재료.Size = New System.Drawing.Size(64, 20)
        Me.ck원재료.TabIndex = 2
        Me.ck원재료.Text = ""
        '
        'ck제품
        '
        Me.ck제품.Checked = True
        Me.ck제품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck제품.Location = New System.Drawing.Point(80, 20)
        Me.ck제품.Name = ""
        Me.ck제품.Size = New System.Drawing.Size(64, 20)
        Me.ck제품.TabIndex = 1
        Me.ck제품.Text = ""
        '
        'ck상품
        '
        Me.ck상품.Checked = True
        Me.ck상품.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck상품.Location = New System.Drawing.Point(16, 20)
        Me.ck상품.Name = ""
        Me.ck상품.Size = New System.Drawing.Size(64, 20)
        Me.ck상품.TabIndex = 0
        Me.ck상품.Text = ""
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(649, 51)
        Me.bt도움말.Name = ""
        Me.bt도움말.Size = New System.Drawing.Size(112, 40)
        Me.bt도움말.TabIndex = 159
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = ""
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.AutoSize = True
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(663, 154)
        Me.ck한건소계표시.Name = ""
        Me.ck한건소계표시.Size = New System.Drawing.Size(96, 16)
        Me.ck한건소계표시.TabIndex = 161
        Me.ck한건소계표시.Text = ""
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'ck제조전표부품표시
        '
        Me.ck제조전표부품표시.BackColor = System.Drawing.Color.Transparent
        Me.ck제조전표부품표시.Location = New System.Drawing.Point(663, 174)
        Me.ck제조전표부품표시.Name = ""
        Me.ck제조전표부품표시.Size = New System.Drawing.Size(184, 20)
        Me.ck제조전표부품표시.TabIndex = 162
        Me.ck제조전표부품표시.Text = ""
        Me.ck제조전표부품표시.UseVisualStyleBackColor = False
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Items.AddRange(New Object() {"", "", ""})
        Me.cb양식.Location = New System.Drawing.Point(559, 13)
        Me.cb양식.Name = ""
        Me.cb양식.Size = New System.Drawing.Size(83, 20)
        Me.cb양식.TabIndex = 163
        '
        'cb이력제
        '
        Me.cb이력제.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb이력제.Items.AddRange(New Object() {"", "", "", "", "", "", "", ""})
        Me.cb이력제.Location = New System.Drawing.Point(681, 219)
        Me.cb이력제.Name = ""
        Me.cb이력제.Size = New System.Drawing.Size(176, 20)
        Me.cb이력제.TabIndex = 165
        '
        'ck동일품명합산_brinoVia
        '
        Me.ck동일품명합산_brinoVia.AutoSize = True
        Me.ck동일품명합산_brinoVia.BackColor = System.Drawing.Color.Transparent
        Me.ck동일품명합산_brinoVia.Location = New System.Drawing.Point(663, 200)
        Me.ck동일품명합산_brinoVia.Name = ""
        Me.ck동일품명합산_brinoVia.Size = New System.Drawing.Size(15, 14)
        Me.ck동일품명합산_brinoVia.TabIndex = 166
        Me.ck동일품명합산_brinoVia.UseVisualStyleBackColor = False
        '
        'ck이력제
        '
        Me.ck이력제.AutoSize = True
        Me.ck이력제.Location = New System.Drawing.Point(663, 222)
        Me.ck이력제.Name = ""
        Me.ck이력제.Size = New System.Drawing.Size(15, 14)
        Me.ck이력제.TabIndex = 11
        '
        'cb출고대장_동일품명규격화
        '
        Me.cb출고대장_동일품명규격화.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출고대장_동일품명규격화.Items.AddRange(New Object() {"", "", "", "", ""})
        Me.cb출고대장_동일품명규격화.Location = New System.Drawing.Point(681, 196)
        Me.cb출고대장_동일품명규격화.Name = ""
        Me.cb출고대장_동일품명규격화.Size = New System.Drawing.Size(176, 20)
        Me.cb출고대장_동일품명규격화.TabIndex = 167
        '
        'ck견적수발주표시
        '
        Me.ck견적수발주표시.AutoSize = True
        Me.ck견적수발주표시.BackColor = System.Drawing.Color.Transparent
        Me.ck견적수발주표시.Location = New System.Drawing.Point(765, 154)
        Me.ck견적수발주표시.Name = ""
        Me.ck견적수발주표시.Size = New System.Drawing.Size(112, 16)
        Me.ck견적수발주표시.TabIndex = 168
        Me.ck견적수발주표시.Text = ""
        Me.ck견적수발주표시.UseVisualStyleBackColor = False
        '
        'WONJANG
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(882, 558)
        Me.Controls.Add(Me.ck견적수발주표시)
        Me.Controls.Add(Me.cb출고대장_동일품명규격화)
        Me.Controls.Add(Me.ck이력제)
        Me.Controls.Add(Me.ck동일품명합산_brinoVia)
        Me.Controls.Add(Me.cb이력제)
        Me.Controls.Add(Me.cb양식)
        Me.Controls.Add(Me.ck제조전표부품표시)
        Me.Controls.Add(Me.ck한건소계표시)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.gb품목구분)
        Me.Controls.Add(Me.ck구분선표시)
        Me.Controls.Add(Me.Tab지점및옵션)
        Me.Controls.Add(Me.ck외부파일작성용)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lst계정)
        Me.Controls.Add(Me.ck지점거래포함)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.ck전체계정)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.gb품목출력범위)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb처리.ResumeLayout(False)
        Me.gb처리.PerformLayout()
        Me.gb관리비.ResumeLayout(False)
        Me.gb장부.ResumeLayout(False)
        Me.gb품목출력범위.ResumeLayout(False)
        Me.gb품목출력범위.PerformLayout()
        Me.gb다중조건.ResumeLayout(False)
        Me.gb다중조건.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.Tab지점및옵션.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gb본지점선택.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb품목구분.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
