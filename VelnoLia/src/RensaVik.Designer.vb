<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RensaVik
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RensaVik))
        Me.bt서버전송 = New System.Windows.Forms.Button
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.cb지점1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb지점2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb시작시 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cb시작분 = New System.Windows.Forms.ComboBox
        Me.ck예약전송 = New System.Windows.Forms.CheckBox
        Me.Timer예약실행 = New System.Windows.Forms.Timer(Me.components)
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb서버전송 = New System.Windows.Forms.Label
        Me.ck직원테스트 = New System.Windows.Forms.CheckBox
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt서버전송
        '
        Me.bt서버전송.Location = New System.Drawing.Point(546, 72)
        Me.bt서버전송.Name = "bt서버전송"
        Me.bt서버전송.Size = New System.Drawing.Size(102, 39)
        Me.bt서버전송.TabIndex = 0
        Me.bt서버전송.Text = "자료 생성"
        Me.bt서버전송.UseVisualStyleBackColor = True
        '
        'gb출력기간
        '
        Me.gb출력기간.BackColor = System.Drawing.Color.Transparent
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.Label10)
        Me.gb출력기간.Location = New System.Drawing.Point(12, 12)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(411, 45)
        Me.gb출력기간.TabIndex = 103
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = " 자료을 전송할 기간을 설정해주세요 "
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(352, 20)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(196, 14)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(152, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-MM-dd"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold)
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 14)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(152, 26)
        Me.dt1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label10.Location = New System.Drawing.Point(171, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "~"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTIME
        '
        Me.lbTIME.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(614, 245)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 127
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(622, 229)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 126
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(2, 237)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(612, 23)
        Me.PBar1.TabIndex = 125
        '
        'cb지점1
        '
        Me.cb지점1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb지점1.Location = New System.Drawing.Point(20, 82)
        Me.cb지점1.Name = "cb지점1"
        Me.cb지점1.Size = New System.Drawing.Size(82, 21)
        Me.cb지점1.TabIndex = 128
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb지점2
        '
        Me.cb지점2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb지점2.Location = New System.Drawing.Point(131, 82)
        Me.cb지점2.Name = "cb지점2"
        Me.cb지점2.Size = New System.Drawing.Size(82, 21)
        Me.cb지점2.TabIndex = 130
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "시"
        '
        'cb시작시
        '
        Me.cb시작시.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작시.FormattingEnabled = True
        Me.cb시작시.Location = New System.Drawing.Point(282, 84)
        Me.cb시작시.MaxDropDownItems = 50
        Me.cb시작시.Name = "cb시작시"
        Me.cb시작시.Size = New System.Drawing.Size(50, 20)
        Me.cb시작시.TabIndex = 131
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(333, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "분"
        '
        'cb시작분
        '
        Me.cb시작분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작분.FormattingEnabled = True
        Me.cb시작분.Location = New System.Drawing.Point(354, 84)
        Me.cb시작분.MaxDropDownItems = 50
        Me.cb시작분.Name = "cb시작분"
        Me.cb시작분.Size = New System.Drawing.Size(45, 20)
        Me.cb시작분.TabIndex = 133
        '
        'ck예약전송
        '
        Me.ck예약전송.AutoSize = True
        Me.ck예약전송.Checked = True
        Me.ck예약전송.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck예약전송.Location = New System.Drawing.Point(445, 87)
        Me.ck예약전송.Name = "ck예약전송"
        Me.ck예약전송.Size = New System.Drawing.Size(72, 16)
        Me.ck예약전송.TabIndex = 135
        Me.ck예약전송.Text = "에약전송"
        Me.ck예약전송.UseVisualStyleBackColor = True
        '
        'Timer예약실행
        '
        Me.Timer예약실행.Interval = 1000
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(546, 187)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(102, 39)
        Me.bt종료.TabIndex = 136
        Me.bt종료.Text = "닫기"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lb서버전송
        '
        Me.lb서버전송.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb서버전송.AutoSize = True
        Me.lb서버전송.ForeColor = System.Drawing.Color.Red
        Me.lb서버전송.Location = New System.Drawing.Point(547, 57)
        Me.lb서버전송.Name = "lb서버전송"
        Me.lb서버전송.Size = New System.Drawing.Size(49, 12)
        Me.lb서버전송.TabIndex = 137
        Me.lb서버전송.Text = "예약 :"
        Me.lb서버전송.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lb서버전송.Visible = False
        '
        'ck직원테스트
        '
        Me.ck직원테스트.AutoSize = True
        Me.ck직원테스트.Location = New System.Drawing.Point(546, 26)
        Me.ck직원테스트.Name = "ck직원테스트"
        Me.ck직원테스트.Size = New System.Drawing.Size(84, 16)
        Me.ck직원테스트.TabIndex = 138
        Me.ck직원테스트.Text = "직원테스트"
        '
        'RensaVik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 262)
        Me.Controls.Add(Me.ck직원테스트)
        Me.Controls.Add(Me.lb서버전송)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.ck예약전송)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb시작시)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cb시작분)
        Me.Controls.Add(Me.cb지점2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb지점1)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.bt서버전송)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RensaVik"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RensaVik"
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt서버전송 As System.Windows.Forms.Button
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cb지점1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb지점2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb시작시 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb시작분 As System.Windows.Forms.ComboBox
    Friend WithEvents ck예약전송 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer예약실행 As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb서버전송 As System.Windows.Forms.Label
    Friend WithEvents ck직원테스트 As System.Windows.Forms.CheckBox
End Class
