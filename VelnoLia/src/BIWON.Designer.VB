<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BIWON
    Inherits System.Windows.Forms.Form

    'Form은(는) Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If Not ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(684) Then Exit Sub
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BIWON))
        Me.bt경비 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ck금액없는항목출력 = New System.Windows.Forms.CheckBox
        Me.ck부가세포함처리 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.bt전주 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt거래처구분변경 = New System.Windows.Forms.Button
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
        Me.rd월별 = New System.Windows.Forms.RadioButton
        Me.rd일별 = New System.Windows.Forms.RadioButton
        Me.rd연별 = New System.Windows.Forms.RadioButton
        Me.rd기본 = New System.Windows.Forms.RadioButton
        Me.ck과목가나다순 = New System.Windows.Forms.CheckBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt경비
        '
        Me.bt경비.Location = New System.Drawing.Point(8, 328)
        Me.bt경비.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128082)
        Me.bt경비.Size = New System.Drawing.Size(168, 32)
        Me.bt경비.TabIndex = 89
        Me.bt경비.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128094)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ck과목가나다순)
        Me.GroupBox3.Controls.Add(Me.ck금액없는항목출력)
        Me.GroupBox3.Controls.Add(Me.ck부가세포함처리)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128118)
        Me.GroupBox3.Size = New System.Drawing.Size(414, 47)
        Me.GroupBox3.TabIndex = 88
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128140)
        '
        'ck금액없는항목출력
        '
        Me.ck금액없는항목출력.AutoSize = True
        Me.ck금액없는항목출력.Location = New System.Drawing.Point(142, 19)
        Me.ck금액없는항목출력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128152)
        Me.ck금액없는항목출력.Size = New System.Drawing.Size(128, 16)
        Me.ck금액없는항목출력.TabIndex = 1
        Me.ck금액없는항목출력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128176)
        '
        'ck부가세포함처리
        '
        Me.ck부가세포함처리.AutoSize = True
        Me.ck부가세포함처리.Location = New System.Drawing.Point(16, 19)
        Me.ck부가세포함처리.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128200)
        Me.ck부가세포함처리.Size = New System.Drawing.Size(108, 16)
        Me.ck부가세포함처리.TabIndex = 0
        Me.ck부가세포함처리.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128222)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt전일)
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.bt전주)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.ck오늘)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bt전년)
        Me.GroupBox1.Controls.Add(Me.bt금년)
        Me.GroupBox1.Controls.Add(Me.bt오늘)
        Me.GroupBox1.Controls.Add(Me.bt금주)
        Me.GroupBox1.Controls.Add(Me.bt금월)
        Me.GroupBox1.Controls.Add(Me.bt전월)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128240)
        Me.GroupBox1.Size = New System.Drawing.Size(414, 94)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128262)
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(153, 58)
        Me.bt전일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128278)
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 127
        Me.bt전일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128290)
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128298), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(188, 24)
        Me.dt2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128308)
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(105, 58)
        Me.bt전주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128318)
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 126
        Me.bt전주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128330)
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128338), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128348)
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(353, 30)
        Me.ck오늘.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128358)
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 125
        Me.ck오늘.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128370)
        Me.ck오늘.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128378), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 24)
        Me.Label1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128388)
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128404)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 58)
        Me.bt전년.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128410)
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 124
        Me.bt전년.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128422)
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(352, 58)
        Me.bt금년.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128430)
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 123
        Me.bt금년.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128442)
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(204, 58)
        Me.bt오늘.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128450)
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 119
        Me.bt오늘.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128462)
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(254, 58)
        Me.bt금주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128470)
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 122
        Me.bt금주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128482)
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(303, 58)
        Me.bt금월.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128490)
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 120
        Me.bt금월.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128502)
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(56, 58)
        Me.bt전월.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128510)
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 121
        Me.bt전월.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128522)
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128530)), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(431, 63)
        Me.bt취소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128554)
        Me.bt취소.Size = New System.Drawing.Size(98, 39)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128566)
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128590)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(431, 18)
        Me.bt인쇄.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128614)
        Me.bt인쇄.Size = New System.Drawing.Size(98, 39)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128626)
        '
        'bt거래처구분변경
        '
        Me.bt거래처구분변경.Location = New System.Drawing.Point(8, 290)
        Me.bt거래처구분변경.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128654)
        Me.bt거래처구분변경.Size = New System.Drawing.Size(168, 32)
        Me.bt거래처구분변경.TabIndex = 113
        Me.bt거래처구분변경.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128676)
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
        Me.gb사원출력범위.Location = New System.Drawing.Point(196, 210)
        Me.gb사원출력범위.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128702)
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb사원출력범위.TabIndex = 114
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128722)
        '
        'ck개별사원
        '
        Me.ck개별사원.BackColor = System.Drawing.Color.Transparent
        Me.ck개별사원.Location = New System.Drawing.Point(88, 68)
        Me.ck개별사원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128740)
        Me.ck개별사원.Size = New System.Drawing.Size(104, 24)
        Me.ck개별사원.TabIndex = 106
        Me.ck개별사원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128756)
        Me.ck개별사원.UseVisualStyleBackColor = False
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(86, 100)
        Me.lb사원전체출력.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128768)
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128788)
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 100)
        Me.Label2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128820)
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128836)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 42)
        Me.Label4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128848)
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128864)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 42)
        Me.Label6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128872)
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128888)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 18)
        Me.tb사원끝범위.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128896)
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 18)
        Me.tb사원시작범위.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128914)
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128934)
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(8, 48)
        Me.bt사원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128950)
        Me.bt사원.Size = New System.Drawing.Size(64, 40)
        Me.bt사원.TabIndex = 77
        Me.bt사원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128962)
        '
        'rd월별
        '
        Me.rd월별.Location = New System.Drawing.Point(16, 234)
        Me.rd월별.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128978)
        Me.rd월별.Size = New System.Drawing.Size(80, 24)
        Me.rd월별.TabIndex = 117
        Me.rd월별.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(128990)
        '
        'rd일별
        '
        Me.rd일별.Location = New System.Drawing.Point(16, 258)
        Me.rd일별.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129004)
        Me.rd일별.Size = New System.Drawing.Size(80, 24)
        Me.rd일별.TabIndex = 116
        Me.rd일별.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129016)
        '
        'rd연별
        '
        Me.rd연별.Location = New System.Drawing.Point(16, 210)
        Me.rd연별.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129030)
        Me.rd연별.Size = New System.Drawing.Size(80, 24)
        Me.rd연별.TabIndex = 115
        Me.rd연별.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129042)
        '
        'rd기본
        '
        Me.rd기본.Checked = True
        Me.rd기본.Location = New System.Drawing.Point(16, 184)
        Me.rd기본.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129056)
        Me.rd기본.Size = New System.Drawing.Size(152, 24)
        Me.rd기본.TabIndex = 118
        Me.rd기본.TabStop = True
        Me.rd기본.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129068)
        '
        'ck과목가나다순
        '
        Me.ck과목가나다순.AutoSize = True
        Me.ck과목가나다순.BackColor = System.Drawing.Color.Transparent
        Me.ck과목가나다순.Location = New System.Drawing.Point(297, 19)
        Me.ck과목가나다순.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129094)
        Me.ck과목가나다순.Size = New System.Drawing.Size(100, 16)
        Me.ck과목가나다순.TabIndex = 119
        Me.ck과목가나다순.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129114)
        Me.ck과목가나다순.UseVisualStyleBackColor = False
        '
        'BIWON
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(538, 381)
        Me.Controls.Add(Me.rd기본)
        Me.Controls.Add(Me.rd월별)
        Me.Controls.Add(Me.rd일별)
        Me.Controls.Add(Me.rd연별)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.Controls.Add(Me.bt거래처구분변경)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt경비)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129132)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(129146)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt경비 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck금액없는항목출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck부가세포함처리 As System.Windows.Forms.CheckBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt거래처구분변경 As System.Windows.Forms.Button
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents ck개별사원 As System.Windows.Forms.CheckBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents rd월별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd일별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd연별 As System.Windows.Forms.RadioButton
    Friend WithEvents rd기본 As System.Windows.Forms.RadioButton
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents ck과목가나다순 As System.Windows.Forms.CheckBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
End Class
