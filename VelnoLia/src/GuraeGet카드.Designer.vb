<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeGet카드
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet카드))
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Cb구분 = New System.Windows.Forms.ComboBox
		Me.Button11 = New System.Windows.Forms.Button
		Me.Button6 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Button10 = New System.Windows.Forms.Button
		Me.tb결제일 = New System.Windows.Forms.TextBox
		Me.Button5 = New System.Windows.Forms.Button
		Me.Button9 = New System.Windows.Forms.Button
		Me.btn결제계좌찾기 = New System.Windows.Forms.Button
		Me.Label26 = New System.Windows.Forms.Label
		Me.btn매입구분 = New System.Windows.Forms.Button
		Me.Button8 = New System.Windows.Forms.Button
		Me.dt만기일 = New System.Windows.Forms.DateTimePicker
		Me.Button4 = New System.Windows.Forms.Button
		Me.Button7 = New System.Windows.Forms.Button
		Me.tb결제계좌 = New System.Windows.Forms.TextBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.tb한도 = New System.Windows.Forms.TextBox
		Me.Button3 = New System.Windows.Forms.Button
		Me.cb매입구분 = New System.Windows.Forms.ComboBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.tb카드수수료 = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.tb카드번호 = New System.Windows.Forms.TextBox
		Me.tb카드명 = New System.Windows.Forms.TextBox
		Me.tb관리코드 = New System.Windows.Forms.TextBox
		Me.dt등록 = New System.Windows.Forms.DateTimePicker
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Button2 = New System.Windows.Forms.Button
		Me.btn뱅크예금주관리 = New System.Windows.Forms.Button
		Me.Button16 = New System.Windows.Forms.Button
		Me.rd도로명검색6 = New System.Windows.Forms.RadioButton
		Me.Button15 = New System.Windows.Forms.Button
		Me.rd도로명검색5 = New System.Windows.Forms.RadioButton
		Me.rd지번검색 = New System.Windows.Forms.RadioButton
		Me.Button14 = New System.Windows.Forms.Button
		Me.tb전화 = New System.Windows.Forms.TextBox
		Me.tb비고4 = New System.Windows.Forms.TextBox
		Me.Button13 = New System.Windows.Forms.Button
		Me.bt우편번호찾기1 = New System.Windows.Forms.Button
		Me.tb주소1 = New System.Windows.Forms.TextBox
		Me.Button12 = New System.Windows.Forms.Button
		Me.tb팩스 = New System.Windows.Forms.TextBox
		Me.tb우편번호1 = New System.Windows.Forms.TextBox
		Me.bt취소 = New System.Windows.Forms.Button
		Me.bt저장 = New System.Windows.Forms.Button
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.bt연간거래 = New System.Windows.Forms.Button
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.SuspendLayout()
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Cb구분)
		Me.GroupBox1.Controls.Add(Me.Button11)
		Me.GroupBox1.Controls.Add(Me.Button6)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.Button10)
		Me.GroupBox1.Controls.Add(Me.tb결제일)
		Me.GroupBox1.Controls.Add(Me.Button5)
		Me.GroupBox1.Controls.Add(Me.Button9)
		Me.GroupBox1.Controls.Add(Me.btn결제계좌찾기)
		Me.GroupBox1.Controls.Add(Me.Label26)
		Me.GroupBox1.Controls.Add(Me.btn매입구분)
		Me.GroupBox1.Controls.Add(Me.Button8)
		Me.GroupBox1.Controls.Add(Me.dt만기일)
		Me.GroupBox1.Controls.Add(Me.Button4)
		Me.GroupBox1.Controls.Add(Me.Button7)
		Me.GroupBox1.Controls.Add(Me.tb결제계좌)
		Me.GroupBox1.Controls.Add(Me.Button1)
		Me.GroupBox1.Controls.Add(Me.tb한도)
		Me.GroupBox1.Controls.Add(Me.Button3)
		Me.GroupBox1.Controls.Add(Me.cb매입구분)
		Me.GroupBox1.Controls.Add(Me.Label22)
		Me.GroupBox1.Controls.Add(Me.tb카드수수료)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.tb카드번호)
		Me.GroupBox1.Controls.Add(Me.tb카드명)
		Me.GroupBox1.Controls.Add(Me.tb관리코드)
		Me.GroupBox1.Controls.Add(Me.dt등록)
		Me.GroupBox1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(20, 20)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(650, 213)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "보통의 경우"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Label2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Red
		Me.Label2.Location = New System.Drawing.Point(88, 117)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(12, 15)
		Me.Label2.TabIndex = 18
		Me.Label2.Text = "*"
		'
		'Cb구분
		'
		Me.Cb구분.BackColor = System.Drawing.Color.White
		Me.Cb구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Cb구분.FormattingEnabled = True
		Me.Cb구분.Location = New System.Drawing.Point(125, 56)
		Me.Cb구분.Name = "Cb구분"
		Me.Cb구분.Size = New System.Drawing.Size(175, 23)
		Me.Cb구분.TabIndex = 1
		'
		'Button11
		'
		Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button11.Location = New System.Drawing.Point(349, 172)
		Me.Button11.Name = "Button11"
		Me.Button11.Size = New System.Drawing.Size(84, 23)
		Me.Button11.TabIndex = 27
		Me.Button11.TabStop = False
		Me.Button11.Text = "만기일"
		Me.Button11.UseVisualStyleBackColor = False
		'
		'Button6
		'
		Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button6.Location = New System.Drawing.Point(22, 172)
		Me.Button6.Name = "Button6"
		Me.Button6.Size = New System.Drawing.Size(85, 23)
		Me.Button6.TabIndex = 25
		Me.Button6.TabStop = False
		Me.Button6.Text = "결제수수료"
		Me.Button6.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(603, 147)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(19, 15)
		Me.Label1.TabIndex = 24
		Me.Label1.Text = "원"
		'
		'Button10
		'
		Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button10.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button10.Location = New System.Drawing.Point(349, 142)
		Me.Button10.Name = "Button10"
		Me.Button10.Size = New System.Drawing.Size(84, 23)
		Me.Button10.TabIndex = 23
		Me.Button10.TabStop = False
		Me.Button10.Text = "카드한도"
		Me.Button10.UseVisualStyleBackColor = False
		'
		'tb결제일
		'
		Me.tb결제일.Font = New System.Drawing.Font("굴림", 9.0!)
		Me.tb결제일.Location = New System.Drawing.Point(452, 143)
		Me.tb결제일.MaxLength = 10
		Me.tb결제일.Name = "tb결제일"
		Me.tb결제일.Size = New System.Drawing.Size(140, 23)
		Me.tb결제일.TabIndex = 8
		'
		'Button5
		'
		Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button5.Location = New System.Drawing.Point(22, 143)
		Me.Button5.Name = "Button5"
		Me.Button5.Size = New System.Drawing.Size(85, 23)
		Me.Button5.TabIndex = 21
		Me.Button5.TabStop = False
		Me.Button5.Text = "결제일"
		Me.Button5.UseVisualStyleBackColor = False
		'
		'Button9
		'
		Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button9.Location = New System.Drawing.Point(349, 113)
		Me.Button9.Name = "Button9"
		Me.Button9.Size = New System.Drawing.Size(84, 23)
		Me.Button9.TabIndex = 19
		Me.Button9.TabStop = False
		Me.Button9.Text = "수수료"
		Me.Button9.UseVisualStyleBackColor = False
		'
		'btn결제계좌찾기
		'
		Me.btn결제계좌찾기.BackColor = System.Drawing.Color.Transparent
		Me.btn결제계좌찾기.BackgroundImage = CType(resources.GetObject("btn결제계좌찾기.BackgroundImage"), System.Drawing.Image)
		Me.btn결제계좌찾기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.btn결제계좌찾기.FlatAppearance.BorderSize = 0
		Me.btn결제계좌찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn결제계좌찾기.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btn결제계좌찾기.ForeColor = System.Drawing.Color.Black
		Me.btn결제계좌찾기.Location = New System.Drawing.Point(275, 142)
		Me.btn결제계좌찾기.Name = "btn결제계좌찾기"
		Me.btn결제계좌찾기.Size = New System.Drawing.Size(25, 25)
		Me.btn결제계좌찾기.TabIndex = 22
		Me.btn결제계좌찾기.TabStop = False
		Me.btn결제계좌찾기.UseVisualStyleBackColor = False
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Label26.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label26.ForeColor = System.Drawing.Color.Red
		Me.Label26.Location = New System.Drawing.Point(88, 30)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(12, 15)
		Me.Label26.TabIndex = 12
		Me.Label26.Text = "*"
		Me.Label26.Visible = False
		'
		'btn매입구분
		'
		Me.btn매입구분.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.btn매입구분.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.btn매입구분.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.btn매입구분.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.btn매입구분.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn매입구분.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btn매입구분.Location = New System.Drawing.Point(22, 25)
		Me.btn매입구분.Name = "btn매입구분"
		Me.btn매입구분.Size = New System.Drawing.Size(85, 23)
		Me.btn매입구분.TabIndex = 11
		Me.btn매입구분.TabStop = False
		Me.btn매입구분.Text = "매입구분"
		Me.btn매입구분.UseVisualStyleBackColor = False
		'
		'Button8
		'
		Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button8.Location = New System.Drawing.Point(349, 84)
		Me.Button8.Name = "Button8"
		Me.Button8.Size = New System.Drawing.Size(84, 23)
		Me.Button8.TabIndex = 16
		Me.Button8.TabStop = False
		Me.Button8.Text = "카드번호"
		Me.Button8.UseVisualStyleBackColor = False
		'
		'dt만기일
		'
		Me.dt만기일.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt만기일.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.dt만기일.Location = New System.Drawing.Point(452, 172)
		Me.dt만기일.Name = "dt만기일"
		Me.dt만기일.Size = New System.Drawing.Size(176, 23)
		Me.dt만기일.TabIndex = 10
		'
		'Button4
		'
		Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button4.Location = New System.Drawing.Point(22, 115)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(85, 23)
		Me.Button4.TabIndex = 17
		Me.Button4.TabStop = False
		Me.Button4.Text = "카드수수료"
		Me.Button4.UseVisualStyleBackColor = False
		'
		'Button7
		'
		Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button7.Location = New System.Drawing.Point(349, 55)
		Me.Button7.Name = "Button7"
		Me.Button7.Size = New System.Drawing.Size(84, 23)
		Me.Button7.TabIndex = 14
		Me.Button7.TabStop = False
		Me.Button7.Text = "결제계좌"
		Me.Button7.UseVisualStyleBackColor = False
		'
		'tb결제계좌
		'
		Me.tb결제계좌.Location = New System.Drawing.Point(125, 144)
		Me.tb결제계좌.MaxLength = 20
		Me.tb결제계좌.Name = "tb결제계좌"
		Me.tb결제계좌.Size = New System.Drawing.Size(144, 23)
		Me.tb결제계좌.TabIndex = 7
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button1.Location = New System.Drawing.Point(22, 57)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(85, 23)
		Me.Button1.TabIndex = 13
		Me.Button1.TabStop = False
		Me.Button1.Text = "매입구분"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'tb한도
		'
		Me.tb한도.Location = New System.Drawing.Point(125, 173)
		Me.tb한도.MaxLength = 20
		Me.tb한도.Name = "tb한도"
		Me.tb한도.Size = New System.Drawing.Size(144, 23)
		Me.tb한도.TabIndex = 9
		'
		'Button3
		'
		Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button3.Location = New System.Drawing.Point(22, 86)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(85, 23)
		Me.Button3.TabIndex = 15
		Me.Button3.TabStop = False
		Me.Button3.Text = "카드명"
		Me.Button3.UseVisualStyleBackColor = False
		'
		'cb매입구분
		'
		Me.cb매입구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb매입구분.FormattingEnabled = True
		Me.cb매입구분.Items.AddRange(New Object() {"결제계좌  *", "마찬가지로 결제일 *", "카드한도  *", "만기일   *"})
		Me.cb매입구분.Location = New System.Drawing.Point(125, 26)
		Me.cb매입구분.Name = "cb매입구분"
		Me.cb매입구분.Size = New System.Drawing.Size(308, 23)
		Me.cb매입구분.TabIndex = 0
		Me.cb매입구분.Visible = False
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Location = New System.Drawing.Point(280, 176)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(19, 15)
		Me.Label22.TabIndex = 26
		Me.Label22.Text = "원"
		'
		'tb카드수수료
		'
		Me.tb카드수수료.Font = New System.Drawing.Font("굴림", 9.0!)
		Me.tb카드수수료.Location = New System.Drawing.Point(453, 114)
		Me.tb카드수수료.Name = "tb카드수수료"
		Me.tb카드수수료.Size = New System.Drawing.Size(139, 23)
		Me.tb카드수수료.TabIndex = 6
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Font = New System.Drawing.Font("굴림", 9.0!)
		Me.Label7.Location = New System.Drawing.Point(603, 118)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(17, 15)
		Me.Label7.TabIndex = 20
		Me.Label7.Text = "%"
		'
		'tb카드번호
		'
		Me.tb카드번호.Location = New System.Drawing.Point(125, 115)
		Me.tb카드번호.MaxLength = 30
		Me.tb카드번호.Name = "tb카드번호"
		Me.tb카드번호.Size = New System.Drawing.Size(175, 23)
		Me.tb카드번호.TabIndex = 5
		'
		'tb카드명
		'
		Me.tb카드명.BackColor = System.Drawing.Color.White
		Me.tb카드명.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb카드명.Location = New System.Drawing.Point(125, 86)
		Me.tb카드명.Name = "tb카드명"
		Me.tb카드명.Size = New System.Drawing.Size(175, 23)
		Me.tb카드명.TabIndex = 3
		'
		'tb관리코드
		'
		Me.tb관리코드.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb관리코드.Location = New System.Drawing.Point(453, 85)
		Me.tb관리코드.Name = "tb관리코드"
		Me.tb관리코드.Size = New System.Drawing.Size(175, 23)
		Me.tb관리코드.TabIndex = 4
		'
		'dt등록
		'
		Me.dt등록.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt등록.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.dt등록.Location = New System.Drawing.Point(453, 56)
		Me.dt등록.Name = "dt등록"
		Me.dt등록.Size = New System.Drawing.Size(175, 23)
		Me.dt등록.TabIndex = 2
		'
		'GroupBox2
		'
		Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.GroupBox2.Controls.Add(Me.Button2)
		Me.GroupBox2.Controls.Add(Me.btn뱅크예금주관리)
		Me.GroupBox2.Controls.Add(Me.Button16)
		Me.GroupBox2.Controls.Add(Me.rd도로명검색6)
		Me.GroupBox2.Controls.Add(Me.Button15)
		Me.GroupBox2.Controls.Add(Me.rd도로명검색5)
		Me.GroupBox2.Controls.Add(Me.rd지번검색)
		Me.GroupBox2.Controls.Add(Me.Button14)
		Me.GroupBox2.Controls.Add(Me.tb전화)
		Me.GroupBox2.Controls.Add(Me.tb비고4)
		Me.GroupBox2.Controls.Add(Me.Button13)
		Me.GroupBox2.Controls.Add(Me.bt우편번호찾기1)
		Me.GroupBox2.Controls.Add(Me.tb주소1)
		Me.GroupBox2.Controls.Add(Me.Button12)
		Me.GroupBox2.Controls.Add(Me.tb팩스)
		Me.GroupBox2.Controls.Add(Me.tb우편번호1)
		Me.GroupBox2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(20, 239)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(649, 222)
		Me.GroupBox2.TabIndex = 1
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "연락처 (문자발송)"
		'
		'Button2
		'
		Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button2.Location = New System.Drawing.Point(20, 186)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(144, 23)
		Me.Button2.TabIndex = 201
		Me.Button2.TabStop = False
		Me.Button2.Text = "전자세금계산서 설정"
		Me.Button2.UseVisualStyleBackColor = False
		'
		'btn뱅크예금주관리
		'
		Me.btn뱅크예금주관리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btn뱅크예금주관리.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
		Me.btn뱅크예금주관리.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.btn뱅크예금주관리.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.btn뱅크예금주관리.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.btn뱅크예금주관리.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.btn뱅크예금주관리.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btn뱅크예금주관리.Image = CType(resources.GetObject("btn뱅크예금주관리.Image"), System.Drawing.Image)
		Me.btn뱅크예금주관리.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btn뱅크예금주관리.Location = New System.Drawing.Point(170, 186)
		Me.btn뱅크예금주관리.Name = "btn뱅크예금주관리"
		Me.btn뱅크예금주관리.Size = New System.Drawing.Size(162, 25)
		Me.btn뱅크예금주관리.TabIndex = 200
		Me.btn뱅크예금주관리.Text = "   은행(예금주)관리"
		Me.btn뱅크예금주관리.UseVisualStyleBackColor = False
		'
		'Button16
		'
		Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button16.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button16.Location = New System.Drawing.Point(348, 25)
		Me.Button16.Name = "Button16"
		Me.Button16.Size = New System.Drawing.Size(84, 23)
		Me.Button16.TabIndex = 6
		Me.Button16.TabStop = False
		Me.Button16.Text = "전화 팩스"
		Me.Button16.UseVisualStyleBackColor = False
		'
		'rd도로명검색6
		'
		Me.rd도로명검색6.AutoSize = True
		Me.rd도로명검색6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.rd도로명검색6.Location = New System.Drawing.Point(477, 56)
		Me.rd도로명검색6.Name = "rd도로명검색6"
		Me.rd도로명검색6.Size = New System.Drawing.Size(68, 19)
		Me.rd도로명검색6.TabIndex = 11
		Me.rd도로명검색6.Text = "건물명"
		Me.rd도로명검색6.UseVisualStyleBackColor = True
		Me.rd도로명검색6.Visible = False
		'
		'Button15
		'
		Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button15.Location = New System.Drawing.Point(20, 113)
		Me.Button15.Name = "Button15"
		Me.Button15.Size = New System.Drawing.Size(85, 23)
		Me.Button15.TabIndex = 13
		Me.Button15.TabStop = False
		Me.Button15.Text = "비 고"
		Me.Button15.UseVisualStyleBackColor = False
		'
		'rd도로명검색5
		'
		Me.rd도로명검색5.AutoSize = True
		Me.rd도로명검색5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.rd도로명검색5.ForeColor = System.Drawing.Color.Blue
		Me.rd도로명검색5.Location = New System.Drawing.Point(410, 55)
		Me.rd도로명검색5.Name = "rd도로명검색5"
		Me.rd도로명검색5.Size = New System.Drawing.Size(61, 19)
		Me.rd도로명검색5.TabIndex = 10
		Me.rd도로명검색5.Text = "도로명"
		Me.rd도로명검색5.UseVisualStyleBackColor = True
		'
		'rd지번검색
		'
		Me.rd지번검색.AutoSize = True
		Me.rd지번검색.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.rd지번검색.Location = New System.Drawing.Point(355, 55)
		Me.rd지번검색.Name = "rd지번검색"
		Me.rd지번검색.Size = New System.Drawing.Size(49, 19)
		Me.rd지번검색.TabIndex = 9
		Me.rd지번검색.Text = "지번"
		Me.rd지번검색.UseVisualStyleBackColor = True
		'
		'Button14
		'
		Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button14.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button14.Location = New System.Drawing.Point(21, 85)
		Me.Button14.Name = "Button14"
		Me.Button14.Size = New System.Drawing.Size(85, 23)
		Me.Button14.TabIndex = 12
		Me.Button14.TabStop = False
		Me.Button14.Text = "주 소"
		Me.Button14.UseVisualStyleBackColor = False
		'
		'tb전화
		'
		Me.tb전화.BackColor = System.Drawing.SystemColors.Window
		Me.tb전화.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb전화.Location = New System.Drawing.Point(124, 26)
		Me.tb전화.Name = "tb전화"
		Me.tb전화.Size = New System.Drawing.Size(175, 23)
		Me.tb전화.TabIndex = 0
		'
		'tb비고4
		'
		Me.tb비고4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb비고4.Location = New System.Drawing.Point(124, 112)
		Me.tb비고4.Multiline = True
		Me.tb비고4.Name = "tb비고4"
		Me.tb비고4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.tb비고4.Size = New System.Drawing.Size(503, 68)
		Me.tb비고4.TabIndex = 4
		'
		'Button13
		'
		Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button13.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button13.Location = New System.Drawing.Point(20, 56)
		Me.Button13.Name = "Button13"
		Me.Button13.Size = New System.Drawing.Size(85, 23)
		Me.Button13.TabIndex = 7
		Me.Button13.TabStop = False
		Me.Button13.Text = "우편번호"
		Me.Button13.UseVisualStyleBackColor = False
		'
		'bt우편번호찾기1
		'
		Me.bt우편번호찾기1.BackColor = System.Drawing.Color.Transparent
		Me.bt우편번호찾기1.BackgroundImage = CType(resources.GetObject("bt우편번호찾기1.BackgroundImage"), System.Drawing.Image)
		Me.bt우편번호찾기1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.bt우편번호찾기1.FlatAppearance.BorderSize = 0
		Me.bt우편번호찾기1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt우편번호찾기1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt우편번호찾기1.ForeColor = System.Drawing.Color.Black
		Me.bt우편번호찾기1.Location = New System.Drawing.Point(273, 53)
		Me.bt우편번호찾기1.Name = "bt우편번호찾기1"
		Me.bt우편번호찾기1.Size = New System.Drawing.Size(25, 25)
		Me.bt우편번호찾기1.TabIndex = 8
		Me.bt우편번호찾기1.TabStop = False
		Me.bt우편번호찾기1.UseVisualStyleBackColor = False
		'
		'tb주소1
		'
		Me.tb주소1.BackColor = System.Drawing.Color.White
		Me.tb주소1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb주소1.Location = New System.Drawing.Point(124, 83)
		Me.tb주소1.Name = "tb주소1"
		Me.tb주소1.Size = New System.Drawing.Size(503, 23)
		Me.tb주소1.TabIndex = 3
		'
		'Button12
		'
		Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
		Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
		Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Button12.Location = New System.Drawing.Point(21, 25)
		Me.Button12.Name = "Button12"
		Me.Button12.Size = New System.Drawing.Size(85, 23)
		Me.Button12.TabIndex = 5
		Me.Button12.TabStop = False
		Me.Button12.Text = "전화번호"
		Me.Button12.UseVisualStyleBackColor = False
		'
		'tb팩스
		'
		Me.tb팩스.BackColor = System.Drawing.SystemColors.Window
		Me.tb팩스.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb팩스.Location = New System.Drawing.Point(451, 26)
		Me.tb팩스.Name = "tb팩스"
		Me.tb팩스.Size = New System.Drawing.Size(176, 23)
		Me.tb팩스.TabIndex = 1
		'
		'tb우편번호1
		'
		Me.tb우편번호1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb우편번호1.Location = New System.Drawing.Point(124, 54)
		Me.tb우편번호1.Name = "tb우편번호1"
		Me.tb우편번호1.Size = New System.Drawing.Size(143, 23)
		Me.tb우편번호1.TabIndex = 2
		'
		'bt취소
		'
		Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.bt취소.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
		Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt취소.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt취소.Location = New System.Drawing.Point(552, 473)
		Me.bt취소.Name = "bt취소"
		Me.bt취소.Size = New System.Drawing.Size(117, 35)
		Me.bt취소.TabIndex = 4
		Me.bt취소.Text = "취소(&C)"
		Me.bt취소.UseVisualStyleBackColor = False
		'
		'bt저장
		'
		Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
		Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.bt저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt저장.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
		Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt저장.Location = New System.Drawing.Point(429, 473)
		Me.bt저장.Name = "bt저장"
		Me.bt저장.Size = New System.Drawing.Size(117, 35)
		Me.bt저장.TabIndex = 3
		Me.bt저장.Text = "저장(&S)"
		Me.bt저장.UseVisualStyleBackColor = False
		'
		'Label16
		'
		Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label16.AutoSize = True
		Me.Label16.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Red
		Me.Label16.Location = New System.Drawing.Point(152, 481)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(12, 15)
		Me.Label16.TabIndex = 5
		Me.Label16.Text = "*"
		'
		'Label18
		'
		Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Label18.AutoSize = True
		Me.Label18.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label18.Location = New System.Drawing.Point(165, 483)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(246, 15)
		Me.Label18.TabIndex = 6
		Me.Label18.Text = "는 필수로 입력하셔야 사용이 가능합니다."
		'
		'bt연간거래
		'
		Me.bt연간거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.bt연간거래.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
		Me.bt연간거래.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
		Me.bt연간거래.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt연간거래.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
		Me.bt연간거래.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.bt연간거래.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt연간거래.Location = New System.Drawing.Point(20, 473)
		Me.bt연간거래.Name = "bt연간거래"
		Me.bt연간거래.Size = New System.Drawing.Size(117, 35)
		Me.bt연간거래.TabIndex = 2
		Me.bt연간거래.Text = "연간거래내역"
		Me.bt연간거래.UseVisualStyleBackColor = False
		'
		'GuraeGet카드
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(690, 522)
		Me.Controls.Add(Me.bt연간거래)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.bt취소)
		Me.Controls.Add(Me.bt저장)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "GuraeGet카드"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "카드명(거래처 카드 상세 등록)"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Cb구분 As System.Windows.Forms.ComboBox
    Friend WithEvents tb관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents dt등록 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb카드명 As System.Windows.Forms.TextBox
    Friend WithEvents tb카드번호 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb카드수수료 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tb한도 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고4 As System.Windows.Forms.TextBox
    Friend WithEvents bt우편번호찾기1 As System.Windows.Forms.Button
    Friend WithEvents tb주소1 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호1 As System.Windows.Forms.TextBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents cb매입구분 As System.Windows.Forms.ComboBox
    Friend WithEvents tb결제계좌 As System.Windows.Forms.TextBox
    Friend WithEvents dt만기일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents rd도로명검색6 As System.Windows.Forms.RadioButton
    Friend WithEvents rd도로명검색5 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지번검색 As System.Windows.Forms.RadioButton
    Friend WithEvents btn결제계좌찾기 As System.Windows.Forms.Button
    Friend WithEvents tb결제일 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt연간거래 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btn매입구분 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btn뱅크예금주관리 As System.Windows.Forms.Button
End Class
