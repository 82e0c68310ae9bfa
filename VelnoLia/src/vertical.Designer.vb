Partial Class Vertical
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기에서는 수정할 수 없습니다.
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstPart As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tb2 As System.Windows.Forms.TextBox
    Friend WithEvents tb3 As System.Windows.Forms.TextBox
    Friend WithEvents tb4 As System.Windows.Forms.TextBox
    Friend WithEvents tb5 As System.Windows.Forms.TextBox
    Friend WithEvents tb6 As System.Windows.Forms.TextBox
    Friend WithEvents tb7 As System.Windows.Forms.TextBox
    Friend WithEvents tb8 As System.Windows.Forms.TextBox
    Friend WithEvents tb9 As System.Windows.Forms.TextBox
    Friend WithEvents tb10 As System.Windows.Forms.TextBox
    Friend WithEvents tb1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents gb기타적용공식 As System.Windows.Forms.GroupBox
    Friend WithEvents cb사칙연산 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tb기타팩터 As System.Windows.Forms.TextBox
    Friend WithEvents gb할인률 As System.Windows.Forms.GroupBox
    Friend WithEvents gb품목지정 As System.Windows.Forms.GroupBox
    Friend WithEvents gb버티컬쪽수환산 As System.Windows.Forms.GroupBox
    Friend WithEvents cb품목지정 As System.Windows.Forms.ComboBox
    Friend WithEvents cb쪽수표시 As System.Windows.Forms.ComboBox
    Friend WithEvents cb편개 As System.Windows.Forms.ComboBox
    Friend WithEvents cb역편개 As System.Windows.Forms.ComboBox
    Friend WithEvents cb이분의일 As System.Windows.Forms.ComboBox
    Friend WithEvents cb양개 As System.Windows.Forms.ComboBox
    Friend WithEvents cb브라인드날개표시 As System.Windows.Forms.ComboBox
    Friend WithEvents tb기본평 As System.Windows.Forms.TextBox
    Friend WithEvents lb기본세로길이 As System.Windows.Forms.Label
    Friend WithEvents tb기본세로길이 As System.Windows.Forms.TextBox
    Friend WithEvents lb이상반올림쪽수 As System.Windows.Forms.Label
    Friend WithEvents tb이상반올림쪽수 As System.Windows.Forms.TextBox
    Friend WithEvents lb브라인드날개표시 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tp대분류별할인률 As System.Windows.Forms.TabPage
    Friend WithEvents tp버티컬블라인드 As System.Windows.Forms.TabPage
    Friend WithEvents tp기타적용 As System.Windows.Forms.TabPage
    Friend WithEvents tp철강용단중계산 As System.Windows.Forms.TabPage
    Friend WithEvents lb기본평 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tb철강기본직경 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tp철판절곡 As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tb기본가로길이 As System.Windows.Forms.TextBox
    Friend WithEvents tb철강기본길이 As System.Windows.Forms.TextBox
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label
        Me.lstPart = New System.Windows.Forms.ListView
        Me.gb할인률 = New System.Windows.Forms.GroupBox
        Me.tb2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tb3 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tb4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb5 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tb6 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb7 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb8 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb9 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb10 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb품목지정 = New System.Windows.Forms.GroupBox
        Me.cb품목지정 = New System.Windows.Forms.ComboBox
        Me.tb기본평 = New System.Windows.Forms.TextBox
        Me.lb기본평 = New System.Windows.Forms.Label
        Me.gb버티컬쪽수환산 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cb양개 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cb이분의일 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cb역편개 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cb편개 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cb쪽수표시 = New System.Windows.Forms.ComboBox
        Me.lb이상반올림쪽수 = New System.Windows.Forms.Label
        Me.tb이상반올림쪽수 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.lb기본세로길이 = New System.Windows.Forms.Label
        Me.lb브라인드날개표시 = New System.Windows.Forms.Label
        Me.tb기본세로길이 = New System.Windows.Forms.TextBox
        Me.cb브라인드날개표시 = New System.Windows.Forms.ComboBox
        Me.gb기타적용공식 = New System.Windows.Forms.GroupBox
        Me.cb사칙연산 = New System.Windows.Forms.ComboBox
        Me.tb기타팩터 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tp대분류별할인률 = New System.Windows.Forms.TabPage
        Me.tp버티컬블라인드 = New System.Windows.Forms.TabPage
        Me.tp기타적용 = New System.Windows.Forms.TabPage
        Me.tp철강용단중계산 = New System.Windows.Forms.TabPage
        Me.Label12 = New System.Windows.Forms.Label
        Me.tb철강기본직경 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.tb철강기본길이 = New System.Windows.Forms.TextBox
        Me.tp철판절곡 = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.tb기본가로길이 = New System.Windows.Forms.TextBox
        Me.gb할인률.SuspendLayout()
        Me.gb품목지정.SuspendLayout()
        Me.gb버티컬쪽수환산.SuspendLayout()
        Me.gb기타적용공식.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tp대분류별할인률.SuspendLayout()
        Me.tp버티컬블라인드.SuspendLayout()
        Me.tp기타적용.SuspendLayout()
        Me.tp철강용단중계산.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 361)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 12)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "* Double Click : 수정"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lstPart
        '
        Me.lstPart.Location = New System.Drawing.Point(8, 8)
        Me.lstPart.Name = "lstPart"
        Me.lstPart.Size = New System.Drawing.Size(224, 352)
        Me.lstPart.TabIndex = 55
        Me.lstPart.UseCompatibleStateImageBehavior = False
        '
        'gb할인률
        '
        Me.gb할인률.Controls.Add(Me.tb2)
        Me.gb할인률.Controls.Add(Me.Label11)
        Me.gb할인률.Controls.Add(Me.tb3)
        Me.gb할인률.Controls.Add(Me.Label10)
        Me.gb할인률.Controls.Add(Me.tb4)
        Me.gb할인률.Controls.Add(Me.Label9)
        Me.gb할인률.Controls.Add(Me.tb5)
        Me.gb할인률.Controls.Add(Me.Label8)
        Me.gb할인률.Controls.Add(Me.tb6)
        Me.gb할인률.Controls.Add(Me.Label7)
        Me.gb할인률.Controls.Add(Me.tb7)
        Me.gb할인률.Controls.Add(Me.Label6)
        Me.gb할인률.Controls.Add(Me.tb8)
        Me.gb할인률.Controls.Add(Me.Label4)
        Me.gb할인률.Controls.Add(Me.tb9)
        Me.gb할인률.Controls.Add(Me.Label3)
        Me.gb할인률.Controls.Add(Me.tb10)
        Me.gb할인률.Controls.Add(Me.Label2)
        Me.gb할인률.Controls.Add(Me.tb1)
        Me.gb할인률.Controls.Add(Me.Label1)
        Me.gb할인률.Location = New System.Drawing.Point(16, 8)
        Me.gb할인률.Name = "gb할인률"
        Me.gb할인률.Size = New System.Drawing.Size(104, 336)
        Me.gb할인률.TabIndex = 57
        Me.gb할인률.TabStop = False
        Me.gb할인률.Text = "대분류별 할인률"
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(32, 50)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(48, 21)
        Me.tb2.TabIndex = 19
        Me.tb2.Text = "0.0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 12)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "2"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb3
        '
        Me.tb3.Location = New System.Drawing.Point(32, 82)
        Me.tb3.Name = "tb3"
        Me.tb3.Size = New System.Drawing.Size(48, 21)
        Me.tb3.TabIndex = 17
        Me.tb3.Text = "0.0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 12)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "3"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb4
        '
        Me.tb4.Location = New System.Drawing.Point(32, 114)
        Me.tb4.Name = "tb4"
        Me.tb4.Size = New System.Drawing.Size(48, 21)
        Me.tb4.TabIndex = 15
        Me.tb4.Text = "0.0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "4"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb5
        '
        Me.tb5.Location = New System.Drawing.Point(32, 146)
        Me.tb5.Name = "tb5"
        Me.tb5.Size = New System.Drawing.Size(48, 21)
        Me.tb5.TabIndex = 13
        Me.tb5.Text = "0.0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "5"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb6
        '
        Me.tb6.Location = New System.Drawing.Point(32, 178)
        Me.tb6.Name = "tb6"
        Me.tb6.Size = New System.Drawing.Size(48, 21)
        Me.tb6.TabIndex = 11
        Me.tb6.Text = "0.0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 178)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb7
        '
        Me.tb7.Location = New System.Drawing.Point(32, 210)
        Me.tb7.Name = "tb7"
        Me.tb7.Size = New System.Drawing.Size(48, 21)
        Me.tb7.TabIndex = 9
        Me.tb7.Text = "0.0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "7"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb8
        '
        Me.tb8.Location = New System.Drawing.Point(32, 242)
        Me.tb8.Name = "tb8"
        Me.tb8.Size = New System.Drawing.Size(48, 21)
        Me.tb8.TabIndex = 7
        Me.tb8.Text = "0.0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 242)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "8"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb9
        '
        Me.tb9.Location = New System.Drawing.Point(32, 274)
        Me.tb9.Name = "tb9"
        Me.tb9.Size = New System.Drawing.Size(48, 21)
        Me.tb9.TabIndex = 5
        Me.tb9.Text = "0.0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 274)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "9"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb10
        '
        Me.tb10.Location = New System.Drawing.Point(32, 306)
        Me.tb10.Name = "tb10"
        Me.tb10.Size = New System.Drawing.Size(48, 21)
        Me.tb10.TabIndex = 3
        Me.tb10.Text = "0.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 306)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "10"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(32, 18)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(48, 21)
        Me.tb1.TabIndex = 1
        Me.tb1.Text = "0.0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'gb품목지정
        '
        Me.gb품목지정.Controls.Add(Me.cb품목지정)
        Me.gb품목지정.Location = New System.Drawing.Point(8, 384)
        Me.gb품목지정.Name = "gb품목지정"
        Me.gb품목지정.Size = New System.Drawing.Size(224, 56)
        Me.gb품목지정.TabIndex = 58
        Me.gb품목지정.TabStop = False
        Me.gb품목지정.Text = "품목지정"
        '
        'cb품목지정
        '
        Me.cb품목지정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목지정.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb품목지정.ForeColor = System.Drawing.Color.Blue
        Me.cb품목지정.Location = New System.Drawing.Point(8, 24)
        Me.cb품목지정.MaxDropDownItems = 20
        Me.cb품목지정.Name = "cb품목지정"
        Me.cb품목지정.Size = New System.Drawing.Size(208, 21)
        Me.cb품목지정.TabIndex = 0
        '
        'tb기본평
        '
        Me.tb기본평.Location = New System.Drawing.Point(360, 24)
        Me.tb기본평.Name = "tb기본평"
        Me.tb기본평.Size = New System.Drawing.Size(68, 21)
        Me.tb기본평.TabIndex = 20
        '
        'lb기본평
        '
        Me.lb기본평.AutoSize = True
        Me.lb기본평.Location = New System.Drawing.Point(256, 29)
        Me.lb기본평.Name = "lb기본평"
        Me.lb기본평.Size = New System.Drawing.Size(75, 12)
        Me.lb기본평.TabIndex = 20
        Me.lb기본평.Text = "기본평 길이"
        Me.lb기본평.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gb버티컬쪽수환산
        '
        Me.gb버티컬쪽수환산.Controls.Add(Me.Label17)
        Me.gb버티컬쪽수환산.Controls.Add(Me.cb양개)
        Me.gb버티컬쪽수환산.Controls.Add(Me.Label16)
        Me.gb버티컬쪽수환산.Controls.Add(Me.cb이분의일)
        Me.gb버티컬쪽수환산.Controls.Add(Me.Label15)
        Me.gb버티컬쪽수환산.Controls.Add(Me.cb역편개)
        Me.gb버티컬쪽수환산.Controls.Add(Me.Label14)
        Me.gb버티컬쪽수환산.Controls.Add(Me.cb편개)
        Me.gb버티컬쪽수환산.Controls.Add(Me.Label13)
        Me.gb버티컬쪽수환산.Controls.Add(Me.cb쪽수표시)
        Me.gb버티컬쪽수환산.Controls.Add(Me.lb이상반올림쪽수)
        Me.gb버티컬쪽수환산.Controls.Add(Me.tb이상반올림쪽수)
        Me.gb버티컬쪽수환산.Location = New System.Drawing.Point(16, 16)
        Me.gb버티컬쪽수환산.Name = "gb버티컬쪽수환산"
        Me.gb버티컬쪽수환산.Size = New System.Drawing.Size(232, 232)
        Me.gb버티컬쪽수환산.TabIndex = 59
        Me.gb버티컬쪽수환산.TabStop = False
        Me.gb버티컬쪽수환산.Text = "버티컬[벌집] 쪽수환산"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 12)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "양개"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cb양개
        '
        Me.cb양개.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양개.Location = New System.Drawing.Point(80, 168)
        Me.cb양개.Name = "cb양개"
        Me.cb양개.Size = New System.Drawing.Size(136, 20)
        Me.cb양개.TabIndex = 28
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 12)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "반개"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cb이분의일
        '
        Me.cb이분의일.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb이분의일.Location = New System.Drawing.Point(80, 136)
        Me.cb이분의일.Name = "cb이분의일"
        Me.cb이분의일.Size = New System.Drawing.Size(136, 20)
        Me.cb이분의일.TabIndex = 26
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "역편개"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cb역편개
        '
        Me.cb역편개.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb역편개.Location = New System.Drawing.Point(80, 104)
        Me.cb역편개.Name = "cb역편개"
        Me.cb역편개.Size = New System.Drawing.Size(136, 20)
        Me.cb역편개.TabIndex = 24
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "편개"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cb편개
        '
        Me.cb편개.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb편개.Location = New System.Drawing.Point(80, 72)
        Me.cb편개.Name = "cb편개"
        Me.cb편개.Size = New System.Drawing.Size(136, 20)
        Me.cb편개.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "쪽수표시"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cb쪽수표시
        '
        Me.cb쪽수표시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb쪽수표시.Location = New System.Drawing.Point(80, 40)
        Me.cb쪽수표시.Name = "cb쪽수표시"
        Me.cb쪽수표시.Size = New System.Drawing.Size(136, 20)
        Me.cb쪽수표시.TabIndex = 21
        '
        'lb이상반올림쪽수
        '
        Me.lb이상반올림쪽수.AutoSize = True
        Me.lb이상반올림쪽수.Location = New System.Drawing.Point(72, 200)
        Me.lb이상반올림쪽수.Name = "lb이상반올림쪽수"
        Me.lb이상반올림쪽수.Size = New System.Drawing.Size(99, 12)
        Me.lb이상반올림쪽수.TabIndex = 21
        Me.lb이상반올림쪽수.Text = "이상/반올림 쪽수"
        Me.lb이상반올림쪽수.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tb이상반올림쪽수
        '
        Me.tb이상반올림쪽수.Location = New System.Drawing.Point(16, 200)
        Me.tb이상반올림쪽수.Name = "tb이상반올림쪽수"
        Me.tb이상반올림쪽수.Size = New System.Drawing.Size(56, 21)
        Me.tb이상반올림쪽수.TabIndex = 22
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(488, 392)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 48)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "세부적용"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(592, 392)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 48)
        Me.bt취소.TabIndex = 61
        Me.bt취소.Text = "취소"
        '
        'lb기본세로길이
        '
        Me.lb기본세로길이.AutoSize = True
        Me.lb기본세로길이.Location = New System.Drawing.Point(256, 102)
        Me.lb기본세로길이.Name = "lb기본세로길이"
        Me.lb기본세로길이.Size = New System.Drawing.Size(77, 12)
        Me.lb기본세로길이.TabIndex = 30
        Me.lb기본세로길이.Text = "기본세로 길이"
        Me.lb기본세로길이.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lb브라인드날개표시
        '
        Me.lb브라인드날개표시.AutoSize = True
        Me.lb브라인드날개표시.Location = New System.Drawing.Point(256, 140)
        Me.lb브라인드날개표시.Name = "lb브라인드날개표시"
        Me.lb브라인드날개표시.Size = New System.Drawing.Size(101, 12)
        Me.lb브라인드날개표시.TabIndex = 62
        Me.lb브라인드날개표시.Text = "블라인드 날개표시"
        Me.lb브라인드날개표시.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tb기본세로길이
        '
        Me.tb기본세로길이.Location = New System.Drawing.Point(360, 97)
        Me.tb기본세로길이.Name = "tb기본세로길이"
        Me.tb기본세로길이.Size = New System.Drawing.Size(68, 21)
        Me.tb기본세로길이.TabIndex = 21
        '
        'cb브라인드날개표시
        '
        Me.cb브라인드날개표시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb브라인드날개표시.Location = New System.Drawing.Point(360, 135)
        Me.cb브라인드날개표시.Name = "cb브라인드날개표시"
        Me.cb브라인드날개표시.Size = New System.Drawing.Size(72, 20)
        Me.cb브라인드날개표시.TabIndex = 30
        '
        'gb기타적용공식
        '
        Me.gb기타적용공식.Controls.Add(Me.cb사칙연산)
        Me.gb기타적용공식.Controls.Add(Me.tb기타팩터)
        Me.gb기타적용공식.Controls.Add(Me.Label21)
        Me.gb기타적용공식.Location = New System.Drawing.Point(16, 16)
        Me.gb기타적용공식.Name = "gb기타적용공식"
        Me.gb기타적용공식.Size = New System.Drawing.Size(280, 56)
        Me.gb기타적용공식.TabIndex = 63
        Me.gb기타적용공식.TabStop = False
        Me.gb기타적용공식.Text = "기타적용공식"
        '
        'cb사칙연산
        '
        Me.cb사칙연산.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사칙연산.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb사칙연산.Location = New System.Drawing.Point(128, 22)
        Me.cb사칙연산.Name = "cb사칙연산"
        Me.cb사칙연산.Size = New System.Drawing.Size(48, 24)
        Me.cb사칙연산.TabIndex = 0
        '
        'tb기타팩터
        '
        Me.tb기타팩터.Location = New System.Drawing.Point(192, 24)
        Me.tb기타팩터.Name = "tb기타팩터"
        Me.tb기타팩터.Size = New System.Drawing.Size(72, 21)
        Me.tb기타팩터.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(89, 12)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "기타적용 팩터"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tp대분류별할인률)
        Me.TabControl1.Controls.Add(Me.tp버티컬블라인드)
        Me.TabControl1.Controls.Add(Me.tp기타적용)
        Me.TabControl1.Controls.Add(Me.tp철강용단중계산)
        Me.TabControl1.Controls.Add(Me.tp철판절곡)
        Me.TabControl1.Location = New System.Drawing.Point(240, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(448, 376)
        Me.TabControl1.TabIndex = 64
        '
        'tp대분류별할인률
        '
        Me.tp대분류별할인률.Controls.Add(Me.gb할인률)
        Me.tp대분류별할인률.Location = New System.Drawing.Point(4, 22)
        Me.tp대분류별할인률.Name = "tp대분류별할인률"
        Me.tp대분류별할인률.Size = New System.Drawing.Size(440, 350)
        Me.tp대분류별할인률.TabIndex = 0
        Me.tp대분류별할인률.Text = "대분류 할인률"
        '
        'tp버티컬블라인드
        '
        Me.tp버티컬블라인드.Controls.Add(Me.Label19)
        Me.tp버티컬블라인드.Controls.Add(Me.tb기본가로길이)
        Me.tp버티컬블라인드.Controls.Add(Me.gb버티컬쪽수환산)
        Me.tp버티컬블라인드.Controls.Add(Me.lb기본평)
        Me.tp버티컬블라인드.Controls.Add(Me.tb기본평)
        Me.tp버티컬블라인드.Controls.Add(Me.lb기본세로길이)
        Me.tp버티컬블라인드.Controls.Add(Me.lb브라인드날개표시)
        Me.tp버티컬블라인드.Controls.Add(Me.tb기본세로길이)
        Me.tp버티컬블라인드.Controls.Add(Me.cb브라인드날개표시)
        Me.tp버티컬블라인드.Location = New System.Drawing.Point(4, 22)
        Me.tp버티컬블라인드.Name = "tp버티컬블라인드"
        Me.tp버티컬블라인드.Size = New System.Drawing.Size(440, 350)
        Me.tp버티컬블라인드.TabIndex = 1
        Me.tp버티컬블라인드.Text = "Vertical[벌집] Blind"
        '
        'tp기타적용
        '
        Me.tp기타적용.Controls.Add(Me.gb기타적용공식)
        Me.tp기타적용.Location = New System.Drawing.Point(4, 22)
        Me.tp기타적용.Name = "tp기타적용"
        Me.tp기타적용.Size = New System.Drawing.Size(440, 350)
        Me.tp기타적용.TabIndex = 2
        Me.tp기타적용.Text = "기타적용"
        '
        'tp철강용단중계산
        '
        Me.tp철강용단중계산.Controls.Add(Me.Label12)
        Me.tp철강용단중계산.Controls.Add(Me.tb철강기본직경)
        Me.tp철강용단중계산.Controls.Add(Me.Label18)
        Me.tp철강용단중계산.Controls.Add(Me.tb철강기본길이)
        Me.tp철강용단중계산.Location = New System.Drawing.Point(4, 22)
        Me.tp철강용단중계산.Name = "tp철강용단중계산"
        Me.tp철강용단중계산.Size = New System.Drawing.Size(440, 350)
        Me.tp철강용단중계산.TabIndex = 3
        Me.tp철강용단중계산.Text = "철강용 단중계산"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "기본직경"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tb철강기본직경
        '
        Me.tb철강기본직경.Location = New System.Drawing.Point(80, 16)
        Me.tb철강기본직경.Name = "tb철강기본직경"
        Me.tb철강기본직경.Size = New System.Drawing.Size(96, 21)
        Me.tb철강기본직경.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "기본길이"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tb철강기본길이
        '
        Me.tb철강기본길이.Location = New System.Drawing.Point(80, 48)
        Me.tb철강기본길이.Name = "tb철강기본길이"
        Me.tb철강기본길이.Size = New System.Drawing.Size(96, 21)
        Me.tb철강기본길이.TabIndex = 33
        '
        'tp철판절곡
        '
        Me.tp철판절곡.Location = New System.Drawing.Point(4, 22)
        Me.tp철판절곡.Name = "tp철판절곡"
        Me.tp철판절곡.Size = New System.Drawing.Size(440, 350)
        Me.tp철판절곡.TabIndex = 4
        Me.tp철판절곡.Text = "철판절곡"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(256, 66)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 12)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "기본가로 길이"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'tb기본가로길이
        '
        Me.tb기본가로길이.Location = New System.Drawing.Point(360, 61)
        Me.tb기본가로길이.Name = "tb기본가로길이"
        Me.tb기본가로길이.Size = New System.Drawing.Size(68, 21)
        Me.tb기본가로길이.TabIndex = 63
        '
        'Vertical
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 446)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gb품목지정)
        Me.Controls.Add(Me.lstPart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Vertical"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vertical[벌집] 및 기타 단가 기준"
        Me.gb할인률.ResumeLayout(False)
        Me.gb할인률.PerformLayout()
        Me.gb품목지정.ResumeLayout(False)
        Me.gb버티컬쪽수환산.ResumeLayout(False)
        Me.gb버티컬쪽수환산.PerformLayout()
        Me.gb기타적용공식.ResumeLayout(False)
        Me.gb기타적용공식.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tp대분류별할인률.ResumeLayout(False)
        Me.tp버티컬블라인드.ResumeLayout(False)
        Me.tp버티컬블라인드.PerformLayout()
        Me.tp기타적용.ResumeLayout(False)
        Me.tp철강용단중계산.ResumeLayout(False)
        Me.tp철강용단중계산.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
