<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GURMAN2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents lb품목전체출력 As System.Windows.Forms.Label
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents rd판매 As System.Windows.Forms.RadioButton
    Friend WithEvents rd구매 As System.Windows.Forms.RadioButton
    Friend WithEvents rd현황 As System.Windows.Forms.RadioButton
    Friend WithEvents rd원장 As System.Windows.Forms.RadioButton
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck개별거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents ck개별사원 As System.Windows.Forms.CheckBox
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb구분 As System.Windows.Forms.GroupBox
    Friend WithEvents gb형식 As System.Windows.Forms.GroupBox
    Friend WithEvents ck순수상호만정렬 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gb품목출력범위 As System.Windows.Forms.GroupBox

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GURMAN2))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.ck순수상호만정렬 = New System.Windows.Forms.CheckBox
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb거래처전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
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
        Me.gb구분 = New System.Windows.Forms.GroupBox
        Me.rd구매 = New System.Windows.Forms.RadioButton
        Me.rd판매 = New System.Windows.Forms.RadioButton
        Me.gb형식 = New System.Windows.Forms.GroupBox
        Me.rd현황 = New System.Windows.Forms.RadioButton
        Me.rd원장 = New System.Windows.Forms.RadioButton
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbTIME = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gb출력범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.gb품목출력범위.SuspendLayout()
        Me.gb구분.SuspendLayout()
        Me.gb형식.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.ck순수상호만정렬)
        Me.gb출력범위.Controls.Add(Me.ck개별거래처)
        Me.gb출력범위.Controls.Add(Me.Label8)
        Me.gb출력범위.Controls.Add(Me.Label9)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.bt거래처)
        Me.gb출력범위.Controls.Add(Me.Label1)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 169)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 175)
        Me.gb출력범위.TabIndex = 107
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "거래처 출력범위"
        '
        'ck순수상호만정렬
        '
        Me.ck순수상호만정렬.AutoSize = True
        Me.ck순수상호만정렬.BackColor = System.Drawing.Color.Transparent
        Me.ck순수상호만정렬.Location = New System.Drawing.Point(125, 148)
        Me.ck순수상호만정렬.Name = "ck순수상호만정렬"
        Me.ck순수상호만정렬.Size = New System.Drawing.Size(112, 16)
        Me.ck순수상호만정렬.TabIndex = 127
        Me.ck순수상호만정렬.Text = "순수상호만정렬"
        Me.ToolTip1.SetToolTip(Me.ck순수상호만정렬, "상호앞쪽에 표시된 순위숫자+특수기호 [%* ]등은 제외하고 정렬합니다")
        Me.ck순수상호만정렬.UseVisualStyleBackColor = False
        '
        'ck개별거래처
        '
        Me.ck개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.ck개별거래처.Location = New System.Drawing.Point(88, 64)
        Me.ck개별거래처.Name = "ck개별거래처"
        Me.ck개별거래처.Size = New System.Drawing.Size(104, 24)
        Me.ck개별거래처.TabIndex = 114
        Me.ck개별거래처.Text = "개별거래처"
        Me.ck개별거래처.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "~부터"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(208, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "~까지"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(88, 96)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = "거래처코드 전체를 출력"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(8, 48)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(64, 40)
        Me.bt거래처.TabIndex = 111
        Me.bt거래처.Text = "검색"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "정렬순서"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label10)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 4)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(368, 64)
        Me.gb출력기간.TabIndex = 108
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(200, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "~"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.Controls.Add(Me.ck개별사원)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label2)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.Label6)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Controls.Add(Me.bt사원)
        Me.gb사원출력범위.Location = New System.Drawing.Point(264, 169)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 175)
        Me.gb사원출력범위.TabIndex = 106
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "사원 출력범위"
        '
        'ck개별사원
        '
        Me.ck개별사원.BackColor = System.Drawing.Color.Transparent
        Me.ck개별사원.Location = New System.Drawing.Point(88, 64)
        Me.ck개별사원.Name = "ck개별사원"
        Me.ck개별사원.Size = New System.Drawing.Size(104, 24)
        Me.ck개별사원.TabIndex = 113
        Me.ck개별사원.Text = "개별사원"
        Me.ck개별사원.UseVisualStyleBackColor = False
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(88, 96)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = "사원코드 전체를 출력"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "정렬순서"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(80, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "~부터"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(200, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "~까지"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(8, 48)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(64, 40)
        Me.bt사원.TabIndex = 112
        Me.bt사원.Text = "검색"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(632, 8)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 104
        Me.bt인쇄.Text = "인쇄하기"
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(632, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 48)
        Me.bt종료.TabIndex = 103
        Me.bt종료.Text = "종   료"
        '
        'gb품목출력범위
        '
        Me.gb품목출력범위.Controls.Add(Me.lb품목전체출력)
        Me.gb품목출력범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목출력범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목출력범위.Controls.Add(Me.Label3)
        Me.gb품목출력범위.Controls.Add(Me.Label5)
        Me.gb품목출력범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목출력범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목출력범위.Location = New System.Drawing.Point(520, 160)
        Me.gb품목출력범위.Name = "gb품목출력범위"
        Me.gb품목출력범위.Size = New System.Drawing.Size(224, 184)
        Me.gb품목출력범위.TabIndex = 105
        Me.gb품목출력범위.TabStop = False
        Me.gb품목출력범위.Text = "품목 출력범위"
        '
        'lb품목전체출력
        '
        Me.lb품목전체출력.AutoSize = True
        Me.lb품목전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb품목전체출력.Location = New System.Drawing.Point(56, 152)
        Me.lb품목전체출력.Name = "lb품목전체출력"
        Me.lb품목전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb품목전체출력.TabIndex = 80
        Me.lb품목전체출력.Text = "품목코드 전체를 출력"
        Me.lb품목전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(48, 96)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 76
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(48, 120)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(176, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "~까지"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(176, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "~부터"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(200, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Image = CType(resources.GetObject("bt출력대분류.Image"), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(48, 56)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "대분류별 합계출력"
        '
        'gb구분
        '
        Me.gb구분.Controls.Add(Me.rd구매)
        Me.gb구분.Controls.Add(Me.rd판매)
        Me.gb구분.Location = New System.Drawing.Point(8, 75)
        Me.gb구분.Name = "gb구분"
        Me.gb구분.Size = New System.Drawing.Size(168, 88)
        Me.gb구분.TabIndex = 109
        Me.gb구분.TabStop = False
        Me.gb구분.Text = "구분"
        '
        'rd구매
        '
        Me.rd구매.Location = New System.Drawing.Point(16, 48)
        Me.rd구매.Name = "rd구매"
        Me.rd구매.Size = New System.Drawing.Size(64, 24)
        Me.rd구매.TabIndex = 1
        Me.rd구매.Text = "구매"
        '
        'rd판매
        '
        Me.rd판매.Location = New System.Drawing.Point(16, 24)
        Me.rd판매.Name = "rd판매"
        Me.rd판매.Size = New System.Drawing.Size(64, 24)
        Me.rd판매.TabIndex = 0
        Me.rd판매.Text = "판매"
        '
        'gb형식
        '
        Me.gb형식.Controls.Add(Me.rd현황)
        Me.gb형식.Controls.Add(Me.rd원장)
        Me.gb형식.Location = New System.Drawing.Point(208, 75)
        Me.gb형식.Name = "gb형식"
        Me.gb형식.Size = New System.Drawing.Size(168, 88)
        Me.gb형식.TabIndex = 110
        Me.gb형식.TabStop = False
        Me.gb형식.Text = "형식"
        '
        'rd현황
        '
        Me.rd현황.Location = New System.Drawing.Point(16, 48)
        Me.rd현황.Name = "rd현황"
        Me.rd현황.Size = New System.Drawing.Size(64, 24)
        Me.rd현황.TabIndex = 1
        Me.rd현황.Text = "현황"
        '
        'rd원장
        '
        Me.rd원장.Location = New System.Drawing.Point(16, 24)
        Me.rd원장.Name = "rd원장"
        Me.rd원장.Size = New System.Drawing.Size(64, 24)
        Me.rd원장.TabIndex = 0
        Me.rd원장.Text = "원장"
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(696, 352)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 114
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 360)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(680, 23)
        Me.PBar1.TabIndex = 113
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(688, 368)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 126
        Me.lbTIME.Text = "0:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GURMAN2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(752, 392)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb구분)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.gb품목출력범위)
        Me.Controls.Add(Me.gb형식)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GURMAN2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "사원별거래현황"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.gb품목출력범위.ResumeLayout(False)
        Me.gb품목출력범위.PerformLayout()
        Me.gb구분.ResumeLayout(False)
        Me.gb형식.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
