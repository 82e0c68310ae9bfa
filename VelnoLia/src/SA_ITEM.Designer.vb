Partial Class SA_ITEM
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd판매수량 As System.Windows.Forms.RadioButton
    Friend WithEvents rd판매금액 As System.Windows.Forms.RadioButton
    Friend WithEvents tb시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gb관리코드범위 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb기준 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents ck거래없는거래처의출력포함 As System.Windows.Forms.CheckBox
    Friend WithEvents gb가로축기준 As System.Windows.Forms.GroupBox
    Friend WithEvents rd거래처기준 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사원기준 As System.Windows.Forms.RadioButton
    Friend WithEvents rd거래처관리코드 As System.Windows.Forms.RadioButton
    Friend WithEvents ck제외대상포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck규격표시 As System.Windows.Forms.CheckBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label

    'WindowsForm 디자이너를 사용하여 수정하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SA_ITEM))
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.gb기준 = New System.Windows.Forms.GroupBox
        Me.rd판매금액 = New System.Windows.Forms.RadioButton
        Me.rd판매수량 = New System.Windows.Forms.RadioButton
        Me.gb관리코드범위 = New System.Windows.Forms.GroupBox
        Me.tb시작범위 = New System.Windows.Forms.TextBox
        Me.tb끝범위 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.ck거래없는거래처의출력포함 = New System.Windows.Forms.CheckBox
        Me.gb가로축기준 = New System.Windows.Forms.GroupBox
        Me.rd거래처관리코드 = New System.Windows.Forms.RadioButton
        Me.rd거래처기준 = New System.Windows.Forms.RadioButton
        Me.rd사원기준 = New System.Windows.Forms.RadioButton
        Me.ck제외대상포함 = New System.Windows.Forms.CheckBox
        Me.ck규격표시 = New System.Windows.Forms.CheckBox
        Me.gb출력기간.SuspendLayout()
        Me.gb기준.SuspendLayout()
        Me.gb관리코드범위.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb가로축기준.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label1)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(433, 64)
        Me.gb출력기간.TabIndex = 64
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(216, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(184, 21)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(184, 21)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(192, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "↔"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb기준
        '
        Me.gb기준.Controls.Add(Me.rd판매금액)
        Me.gb기준.Controls.Add(Me.rd판매수량)
        Me.gb기준.Location = New System.Drawing.Point(8, 88)
        Me.gb기준.Name = "gb기준"
        Me.gb기준.Size = New System.Drawing.Size(120, 72)
        Me.gb기준.TabIndex = 65
        Me.gb기준.TabStop = False
        Me.gb기준.Text = "기준"
        '
        'rd판매금액
        '
        Me.rd판매금액.Location = New System.Drawing.Point(8, 40)
        Me.rd판매금액.Name = "rd판매금액"
        Me.rd판매금액.Size = New System.Drawing.Size(104, 24)
        Me.rd판매금액.TabIndex = 1
        Me.rd판매금액.Text = "판매금액"
        '
        'rd판매수량
        '
        Me.rd판매수량.Location = New System.Drawing.Point(8, 16)
        Me.rd판매수량.Name = "rd판매수량"
        Me.rd판매수량.Size = New System.Drawing.Size(104, 24)
        Me.rd판매수량.TabIndex = 0
        Me.rd판매수량.Text = "입고수량"
        '
        'gb관리코드범위
        '
        Me.gb관리코드범위.Controls.Add(Me.tb시작범위)
        Me.gb관리코드범위.Controls.Add(Me.tb끝범위)
        Me.gb관리코드범위.Controls.Add(Me.Label2)
        Me.gb관리코드범위.Controls.Add(Me.Label3)
        Me.gb관리코드범위.Location = New System.Drawing.Point(136, 88)
        Me.gb관리코드범위.Name = "gb관리코드범위"
        Me.gb관리코드범위.Size = New System.Drawing.Size(305, 72)
        Me.gb관리코드범위.TabIndex = 66
        Me.gb관리코드범위.TabStop = False
        Me.gb관리코드범위.Text = "사원별"
        '
        'tb시작범위
        '
        Me.tb시작범위.Location = New System.Drawing.Point(16, 24)
        Me.tb시작범위.Name = "tb시작범위"
        Me.tb시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb시작범위.TabIndex = 11
        '
        'tb끝범위
        '
        Me.tb끝범위.Location = New System.Drawing.Point(144, 24)
        Me.tb끝범위.Name = "tb끝범위"
        Me.tb끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb끝범위.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(224, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "까지"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "부터"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(531, 314)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 104
        Me.lbPer.Text = "100 %"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 319)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(513, 23)
        Me.PBar1.TabIndex = 103
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(464, 63)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 48)
        Me.bt종료.TabIndex = 106
        Me.bt종료.Text = "인 쇄 중지"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(464, 15)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 105
        Me.bt인쇄.Text = "인 쇄"
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(523, 328)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 124
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tb품목시작범위)
        Me.GroupBox2.Controls.Add(Me.tb품목끝범위)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.bt출력대분류)
        Me.GroupBox2.Controls.Add(Me.cb품목정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 166)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 144)
        Me.GroupBox2.TabIndex = 125
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "세로축항목"
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 96)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목시작범위.TabIndex = 0
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(144, 96)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(120, 21)
        Me.tb품목끝범위.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(224, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "까지"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(96, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "부터"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Location = New System.Drawing.Point(104, 56)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(160, 32)
        Me.bt출력대분류.TabIndex = 75
        Me.bt출력대분류.Text = "출력항목찾기"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(248, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'ck거래없는거래처의출력포함
        '
        Me.ck거래없는거래처의출력포함.AutoSize = True
        Me.ck거래없는거래처의출력포함.Location = New System.Drawing.Point(304, 294)
        Me.ck거래없는거래처의출력포함.Name = "ck거래없는거래처의출력포함"
        Me.ck거래없는거래처의출력포함.Size = New System.Drawing.Size(176, 16)
        Me.ck거래없는거래처의출력포함.TabIndex = 126
        Me.ck거래없는거래처의출력포함.Text = "거래 없는 거래처의 출력포함"
        '
        'gb가로축기준
        '
        Me.gb가로축기준.Controls.Add(Me.rd거래처관리코드)
        Me.gb가로축기준.Controls.Add(Me.rd거래처기준)
        Me.gb가로축기준.Controls.Add(Me.rd사원기준)
        Me.gb가로축기준.Location = New System.Drawing.Point(304, 166)
        Me.gb가로축기준.Name = "gb가로축기준"
        Me.gb가로축기준.Size = New System.Drawing.Size(137, 99)
        Me.gb가로축기준.TabIndex = 127
        Me.gb가로축기준.TabStop = False
        Me.gb가로축기준.Text = "가로축"
        '
        'rd거래처관리코드
        '
        Me.rd거래처관리코드.AutoSize = True
        Me.rd거래처관리코드.Location = New System.Drawing.Point(8, 69)
        Me.rd거래처관리코드.Name = "rd거래처관리코드"
        Me.rd거래처관리코드.Size = New System.Drawing.Size(107, 16)
        Me.rd거래처관리코드.TabIndex = 2
        Me.rd거래처관리코드.Text = "거래처 관리코드"
        '
        'rd거래처기준
        '
        Me.rd거래처기준.AutoSize = True
        Me.rd거래처기준.Location = New System.Drawing.Point(8, 45)
        Me.rd거래처기준.Name = "rd거래처기준"
        Me.rd거래처기준.Size = New System.Drawing.Size(87, 16)
        Me.rd거래처기준.TabIndex = 1
        Me.rd거래처기준.Text = "거래처 이름"
        '
        'rd사원기준
        '
        Me.rd사원기준.AutoSize = True
        Me.rd사원기준.Location = New System.Drawing.Point(8, 20)
        Me.rd사원기준.Name = "rd사원기준"
        Me.rd사원기준.Size = New System.Drawing.Size(75, 16)
        Me.rd사원기준.TabIndex = 0
        Me.rd사원기준.Text = "사원별위주"
        '
        'ck제외대상포함
        '
        Me.ck제외대상포함.AutoSize = True
        Me.ck제외대상포함.Location = New System.Drawing.Point(304, 274)
        Me.ck제외대상포함.Name = "ck제외대상포함"
        Me.ck제외대상포함.Size = New System.Drawing.Size(100, 16)
        Me.ck제외대상포함.TabIndex = 128
        Me.ck제외대상포함.Text = "폐쇄대상포함"
        '
        'ck규격표시
        '
        Me.ck규격표시.AutoSize = True
        Me.ck규격표시.Location = New System.Drawing.Point(464, 274)
        Me.ck규격표시.Name = "ck규격표시"
        Me.ck규격표시.Size = New System.Drawing.Size(72, 16)
        Me.ck규격표시.TabIndex = 129
        Me.ck규격표시.Text = "규격표시"
        '
        'SA_ITEM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(588, 350)
        Me.Controls.Add(Me.ck규격표시)
        Me.Controls.Add(Me.ck제외대상포함)
        Me.Controls.Add(Me.gb가로축기준)
        Me.Controls.Add(Me.ck거래없는거래처의출력포함)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb관리코드범위)
        Me.Controls.Add(Me.gb기준)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.lbPer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SA_ITEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "부분입출내역서"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb기준.ResumeLayout(False)
        Me.gb관리코드범위.ResumeLayout(False)
        Me.gb관리코드범위.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb가로축기준.ResumeLayout(False)
        Me.gb가로축기준.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
