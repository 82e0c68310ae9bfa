Partial Class MAEIB
    Inherits System.Windows.Forms.Form

    'Form이 컴포넌트 목록을 정리하도록 Dispose는 재정의됩니다.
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
    'Windows Form 디자이너를 사용하여 수정하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ck입출고 As System.Windows.Forms.CheckBox
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb품목범위 As System.Windows.Forms.GroupBox
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents gb매입처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents ck품목별매입처조건 As System.Windows.Forms.CheckBox
    Friend WithEvents ck매출만출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck관리코드출력 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MAEIB))
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.ck입출고 = New System.Windows.Forms.CheckBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.gb품목범위 = New System.Windows.Forms.GroupBox
        Me.tb품목시작범위 = New System.Windows.Forms.TextBox
        Me.tb품목끝범위 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.cb품목정렬 = New System.Windows.Forms.ComboBox
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.gb매입처 = New System.Windows.Forms.GroupBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.lbTIME = New System.Windows.Forms.Label
        Me.ck관리코드출력 = New System.Windows.Forms.CheckBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.ck품목별매입처조건 = New System.Windows.Forms.CheckBox
        Me.ck매출만출력 = New System.Windows.Forms.CheckBox
        Me.gb품목범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb매입처.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(167, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(16, 64)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처.TabIndex = 0
        '
        'ck입출고
        '
        Me.ck입출고.Location = New System.Drawing.Point(416, 128)
        Me.ck입출고.Name = "ck입출고"
        Me.ck입출고.Size = New System.Drawing.Size(120, 32)
        Me.ck입출고.TabIndex = 3
        Me.ck입출고.Text = "입출고 및 현재고 제외"
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(16, 24)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(112, 32)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "거래처선택"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(184, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'gb품목범위
        '
        Me.gb품목범위.Controls.Add(Me.tb품목시작범위)
        Me.gb품목범위.Controls.Add(Me.tb품목끝범위)
        Me.gb품목범위.Controls.Add(Me.Label3)
        Me.gb품목범위.Controls.Add(Me.Label5)
        Me.gb품목범위.Controls.Add(Me.bt출력대분류)
        Me.gb품목범위.Controls.Add(Me.cb품목정렬)
        Me.gb품목범위.Location = New System.Drawing.Point(163, 80)
        Me.gb품목범위.Name = "gb품목범위"
        Me.gb품목범위.Size = New System.Drawing.Size(232, 152)
        Me.gb품목범위.TabIndex = 58
        Me.gb품목범위.TabStop = False
        Me.gb품목범위.Text = "품목범위"
        '
        'tb품목시작범위
        '
        Me.tb품목시작범위.Location = New System.Drawing.Point(16, 104)
        Me.tb품목시작범위.Name = "tb품목시작범위"
        Me.tb품목시작범위.Size = New System.Drawing.Size(96, 21)
        Me.tb품목시작범위.TabIndex = 7
        '
        'tb품목끝범위
        '
        Me.tb품목끝범위.Location = New System.Drawing.Point(120, 104)
        Me.tb품목끝범위.Name = "tb품목끝범위"
        Me.tb품목끝범위.Size = New System.Drawing.Size(96, 21)
        Me.tb품목끝범위.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(184, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "≥시"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(80, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "시작"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Location = New System.Drawing.Point(80, 56)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(136, 32)
        Me.bt출력대분류.TabIndex = 59
        Me.bt출력대분류.Text = "품목중분류선택"
        '
        'cb품목정렬
        '
        Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
        Me.cb품목정렬.Name = "cb품목정렬"
        Me.cb품목정렬.Size = New System.Drawing.Size(200, 20)
        Me.cb품목정렬.TabIndex = 73
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(352, 64)
        Me.gb출력기간.TabIndex = 4
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간"
        '
        'gb매입처
        '
        Me.gb매입처.Controls.Add(Me.bt거래처)
        Me.gb매입처.Controls.Add(Me.tb거래처)
        Me.gb매입처.Location = New System.Drawing.Point(8, 80)
        Me.gb매입처.Name = "gb매입처"
        Me.gb매입처.Size = New System.Drawing.Size(144, 104)
        Me.gb매입처.TabIndex = 0
        Me.gb매입처.TabStop = False
        Me.gb매입처.Text = "매입처"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(496, 246)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 104
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(8, 254)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(472, 23)
        Me.PBar1.TabIndex = 2
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(416, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 48)
        Me.bt종료.TabIndex = 5
        Me.bt종료.Text = "종     료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(416, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "인  쇄"
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(488, 262)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 125
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'ck관리코드출력
        '
        Me.ck관리코드출력.AutoSize = True
        Me.ck관리코드출력.Location = New System.Drawing.Point(416, 168)
        Me.ck관리코드출력.Name = "ck관리코드출력"
        Me.ck관리코드출력.Size = New System.Drawing.Size(96, 16)
        Me.ck관리코드출력.TabIndex = 126
        Me.ck관리코드출력.Text = "관리코드출력"
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(24, 208)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(112, 32)
        Me.bt양식변경.TabIndex = 127
        Me.bt양식변경.Text = "양식변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'ck품목별매입처조건
        '
        Me.ck품목별매입처조건.AutoSize = True
        Me.ck품목별매입처조건.Location = New System.Drawing.Point(415, 193)
        Me.ck품목별매입처조건.Name = "ck품목별매입처조건"
        Me.ck품목별매입처조건.Size = New System.Drawing.Size(120, 16)
        Me.ck품목별매입처조건.TabIndex = 128
        Me.ck품목별매입처조건.Text = "품목별매입처조건"
        '
        'ck매출만출력
        '
        Me.ck매출만출력.AutoSize = True
        Me.ck매출만출력.Location = New System.Drawing.Point(415, 217)
        Me.ck매출만출력.Name = "ck매출만출력"
        Me.ck매출만출력.Size = New System.Drawing.Size(88, 16)
        Me.ck매출만출력.TabIndex = 129
        Me.ck매출만출력.Text = "매출만출력"
        '
        'MAEIB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(546, 285)
        Me.Controls.Add(Me.ck매출만출력)
        Me.Controls.Add(Me.ck품목별매입처조건)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.ck관리코드출력)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb매입처)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb품목범위)
        Me.Controls.Add(Me.ck입출고)
        Me.Controls.Add(Me.lbPer)
        Me.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MAEIB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "매입처별 품목판매현황"
        Me.gb품목범위.ResumeLayout(False)
        Me.gb품목범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb매입처.ResumeLayout(False)
        Me.gb매입처.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
