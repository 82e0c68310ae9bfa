Partial Public Class ITEMWON
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEMWON))
        Me.lv복수품목 = New System.Windows.Forms.ListView
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt복수품목선택 = New System.Windows.Forms.Button
        Me.ck거래내역없어도인쇄 = New System.Windows.Forms.CheckBox
        Me.ck금액표시 = New System.Windows.Forms.CheckBox
        Me.ck단가 = New System.Windows.Forms.CheckBox
        Me.gb양식선택 = New System.Windows.Forms.GroupBox
        Me.cb출력양식 = New System.Windows.Forms.ComboBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.gb출력조건 = New System.Windows.Forms.GroupBox
        Me.ck계정색상표시 = New System.Windows.Forms.CheckBox
        Me.ck현장인쇄 = New System.Windows.Forms.CheckBox
        Me.gb품목입력 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.gb지점처리 = New System.Windows.Forms.GroupBox
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbTIME = New System.Windows.Forms.Label
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.gb양식선택.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.gb품목입력.SuspendLayout()
        Me.gb지점처리.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv복수품목
        '
        Me.lv복수품목.BackColor = System.Drawing.Color.White
        Me.lv복수품목.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lv복수품목.Location = New System.Drawing.Point(216, 182)
        Me.lv복수품목.Name = "lv복수품목"
        Me.lv복수품목.Size = New System.Drawing.Size(328, 320)
        Me.lv복수품목.TabIndex = 6
        Me.lv복수품목.UseCompatibleStateImageBehavior = False
        '
        'bt종료
        '
        Me.bt종료.BackColor = System.Drawing.Color.Transparent
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(552, 64)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(128, 48)
        Me.bt종료.TabIndex = 8
        Me.bt종료.Text = "&X 종료"
        Me.bt종료.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(552, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(128, 48)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "&P 인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt복수품목선택
        '
        Me.bt복수품목선택.BackColor = System.Drawing.Color.Transparent
        Me.bt복수품목선택.Location = New System.Drawing.Point(552, 182)
        Me.bt복수품목선택.Name = "bt복수품목선택"
        Me.bt복수품목선택.Size = New System.Drawing.Size(128, 48)
        Me.bt복수품목선택.TabIndex = 33
        Me.bt복수품목선택.Text = "&A 복수품목선택"
        Me.bt복수품목선택.UseVisualStyleBackColor = False
        '
        'ck거래내역없어도인쇄
        '
        Me.ck거래내역없어도인쇄.AutoSize = True
        Me.ck거래내역없어도인쇄.Location = New System.Drawing.Point(8, 72)
        Me.ck거래내역없어도인쇄.Name = "ck거래내역없어도인쇄"
        Me.ck거래내역없어도인쇄.Size = New System.Drawing.Size(140, 16)
        Me.ck거래내역없어도인쇄.TabIndex = 32
        Me.ck거래내역없어도인쇄.Text = "거래내역 없어도 인쇄"
        '
        'ck금액표시
        '
        Me.ck금액표시.AutoSize = True
        Me.ck금액표시.Location = New System.Drawing.Point(8, 48)
        Me.ck금액표시.Name = "ck금액표시"
        Me.ck금액표시.Size = New System.Drawing.Size(72, 16)
        Me.ck금액표시.TabIndex = 31
        Me.ck금액표시.Text = "금액표시"
        '
        'ck단가
        '
        Me.ck단가.AutoSize = True
        Me.ck단가.Location = New System.Drawing.Point(8, 24)
        Me.ck단가.Name = "ck단가"
        Me.ck단가.Size = New System.Drawing.Size(148, 16)
        Me.ck단가.TabIndex = 30
        Me.ck단가.Text = "마진입력해 단가 자동계산"
        '
        'gb양식선택
        '
        Me.gb양식선택.BackColor = System.Drawing.Color.Transparent
        Me.gb양식선택.Controls.Add(Me.cb출력양식)
        Me.gb양식선택.Location = New System.Drawing.Point(8, 110)
        Me.gb양식선택.Name = "gb양식선택"
        Me.gb양식선택.Size = New System.Drawing.Size(192, 80)
        Me.gb양식선택.TabIndex = 3
        Me.gb양식선택.TabStop = False
        Me.gb양식선택.Text = "출력양식선택"
        '
        'cb출력양식
        '
        Me.cb출력양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb출력양식.Location = New System.Drawing.Point(8, 32)
        Me.cb출력양식.Name = "cb출력양식"
        Me.cb출력양식.Size = New System.Drawing.Size(176, 20)
        Me.cb출력양식.TabIndex = 0
        '
        'dt2
        '
        Me.dt2.CustomFormat = "yyyy-MM-dd(dddd)"
        Me.dt2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt2.Location = New System.Drawing.Point(184, 21)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 25
        '
        'dt1
        '
        Me.dt1.CustomFormat = "yyyy-MM-dd(dddd)"
        Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(8, 21)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 24
        '
        'gb출력조건
        '
        Me.gb출력조건.BackColor = System.Drawing.Color.Transparent
        Me.gb출력조건.Controls.Add(Me.ck계정색상표시)
        Me.gb출력조건.Controls.Add(Me.ck현장인쇄)
        Me.gb출력조건.Controls.Add(Me.ck거래내역없어도인쇄)
        Me.gb출력조건.Controls.Add(Me.ck금액표시)
        Me.gb출력조건.Controls.Add(Me.ck단가)
        Me.gb출력조건.Location = New System.Drawing.Point(8, 198)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(192, 144)
        Me.gb출력조건.TabIndex = 5
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력옵션 선택"
        '
        'ck계정색상표시
        '
        Me.ck계정색상표시.AutoSize = True
        Me.ck계정색상표시.Location = New System.Drawing.Point(8, 118)
        Me.ck계정색상표시.Name = "ck계정색상표시"
        Me.ck계정색상표시.Size = New System.Drawing.Size(100, 16)
        Me.ck계정색상표시.TabIndex = 34
        Me.ck계정색상표시.Text = "계정색상표시"
        '
        'ck현장인쇄
        '
        Me.ck현장인쇄.AutoSize = True
        Me.ck현장인쇄.Location = New System.Drawing.Point(8, 95)
        Me.ck현장인쇄.Name = "ck현장인쇄"
        Me.ck현장인쇄.Size = New System.Drawing.Size(101, 16)
        Me.ck현장인쇄.TabIndex = 33
        Me.ck현장인쇄.Text = "현장인쇄(S)=Y"
        '
        'gb품목입력
        '
        Me.gb품목입력.BackColor = System.Drawing.Color.Transparent
        Me.gb품목입력.Controls.Add(Me.Label4)
        Me.gb품목입력.Controls.Add(Me.Label3)
        Me.gb품목입력.Controls.Add(Me.tb규격)
        Me.gb품목입력.Controls.Add(Me.tb품명)
        Me.gb품목입력.Controls.Add(Me.bt품목선택)
        Me.gb품목입력.Location = New System.Drawing.Point(8, 358)
        Me.gb품목입력.Name = "gb품목입력"
        Me.gb품목입력.Size = New System.Drawing.Size(192, 144)
        Me.gb품목입력.TabIndex = 0
        Me.gb품목입력.TabStop = False
        Me.gb품목입력.Text = "품목입력"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "규격:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "품명:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(40, 104)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(144, 21)
        Me.tb규격.TabIndex = 1
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(40, 72)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(144, 21)
        Me.tb품명.TabIndex = 0
        '
        'bt품목선택
        '
        Me.bt품목선택.Location = New System.Drawing.Point(40, 24)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(144, 40)
        Me.bt품목선택.TabIndex = 41
        Me.bt품목선택.TabStop = False
        Me.bt품목선택.Text = "품목 선택(&B)"
        '
        'gb지점처리
        '
        Me.gb지점처리.BackColor = System.Drawing.Color.Transparent
        Me.gb지점처리.Controls.Add(Me.cb지점)
        Me.gb지점처리.Location = New System.Drawing.Point(216, 110)
        Me.gb지점처리.Name = "gb지점처리"
        Me.gb지점처리.Size = New System.Drawing.Size(328, 56)
        Me.gb지점처리.TabIndex = 4
        Me.gb지점처리.TabStop = False
        Me.gb지점처리.Text = "지점명"
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(16, 24)
        Me.cb지점.MaxDropDownItems = 20
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(296, 20)
        Me.cb지점.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(632, 509)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 108
        Me.lbPer.Text = "100%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 513)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(616, 23)
        Me.PBar1.TabIndex = 7
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.bt전일)
        Me.gb출력기간.Controls.Add(Me.bt전주)
        Me.gb출력기간.Controls.Add(Me.bt전년)
        Me.gb출력기간.Controls.Add(Me.bt금년)
        Me.gb출력기간.Controls.Add(Me.bt금주)
        Me.gb출력기간.Controls.Add(Me.bt전월)
        Me.gb출력기간.Controls.Add(Me.bt금월)
        Me.gb출력기간.Controls.Add(Me.bt오늘)
        Me.gb출력기간.Controls.Add(Me.ck오늘)
        Me.gb출력기간.Controls.Add(Me.Label5)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 8)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(394, 89)
        Me.gb출력기간.TabIndex = 2
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "출력기간 / 발행일자 구분"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(149, 56)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 73
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(102, 56)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 72
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(8, 56)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 71
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(343, 56)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 70
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(246, 56)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 69
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(55, 56)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 68
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(295, 56)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 67
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(198, 56)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 66
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(344, 26)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 59
        Me.ck오늘.Text = "오늘"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(164, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "~"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(624, 522)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 123
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(552, 230)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(128, 48)
        Me.bt양식변경.TabIndex = 128
        Me.bt양식변경.Text = "&Z 양식변경"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(522, 29)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 161
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ITEMWON
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(688, 545)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt양식변경)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.gb지점처리)
        Me.Controls.Add(Me.gb품목입력)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.lv복수품목)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt복수품목선택)
        Me.Controls.Add(Me.gb양식선택)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ITEMWON"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목내역 원장"
        Me.gb양식선택.ResumeLayout(False)
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        Me.gb품목입력.ResumeLayout(False)
        Me.gb품목입력.PerformLayout()
        Me.gb지점처리.ResumeLayout(False)
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
