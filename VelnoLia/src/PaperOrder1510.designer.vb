<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PaperOrder1510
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaperOrder1510))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.up1 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt다음 = New System.Windows.Forms.Button
        Me.bt이전단계 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.lb입금액 = New System.Windows.Forms.Label
        Me.bt클립보드복사 = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.tb담당 = New System.Windows.Forms.TextBox
        Me.tb전화 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.tb이메일 = New System.Windows.Forms.TextBox
        Me.tb주소 = New System.Windows.Forms.TextBox
        Me.tb입금자명 = New System.Windows.Forms.TextBox
        Me.up2 = New System.Windows.Forms.NumericUpDown
        Me.up3 = New System.Windows.Forms.NumericUpDown
        Me.up4 = New System.Windows.Forms.NumericUpDown
        Me.up5 = New System.Windows.Forms.NumericUpDown
        Me.up6 = New System.Windows.Forms.NumericUpDown
        Me.up7 = New System.Windows.Forms.NumericUpDown
        Me.up8 = New System.Windows.Forms.NumericUpDown
        Me.up9 = New System.Windows.Forms.NumericUpDown
        Me.up10 = New System.Windows.Forms.NumericUpDown
        Me.lb총금액 = New System.Windows.Forms.Label
        Me.lb총수량 = New System.Windows.Forms.Label
        Me.bt샘플1 = New System.Windows.Forms.Button
        Me.bt샘플2 = New System.Windows.Forms.Button
        Me.bt샘플3 = New System.Windows.Forms.Button
        Me.bt샘플4 = New System.Windows.Forms.Button
        Me.bt샘플5 = New System.Windows.Forms.Button
        Me.bt샘플6 = New System.Windows.Forms.Button
        Me.bt샘플7 = New System.Windows.Forms.Button
        Me.bt샘플8 = New System.Windows.Forms.Button
        Me.bt샘플9 = New System.Windows.Forms.Button
        Me.bt샘플10 = New System.Windows.Forms.Button
        Me.cb겹 = New System.Windows.Forms.ComboBox
        Me.cb라인 = New System.Windows.Forms.ComboBox
        Me.ck사업자정보 = New System.Windows.Forms.CheckBox
        Me.ck도장 = New System.Windows.Forms.CheckBox
        Me.ck원산지관련 = New System.Windows.Forms.CheckBox
        Me.ck기타정보 = New System.Windows.Forms.CheckBox
        Me.rd발행희망 = New System.Windows.Forms.RadioButton
        Me.rd발행안함 = New System.Windows.Forms.RadioButton
        Me.tb사업번호 = New System.Windows.Forms.TextBox
        Me.tb사업상호명 = New System.Windows.Forms.TextBox
        Me.tb사업대표자명 = New System.Windows.Forms.TextBox
        Me.tb사업업태 = New System.Windows.Forms.TextBox
        Me.tb사업종목 = New System.Windows.Forms.TextBox
        Me.tb사업주소 = New System.Windows.Forms.TextBox
        Me.tb휴대폰세금용 = New System.Windows.Forms.TextBox
        Me.bt문자전송 = New System.Windows.Forms.Button
        Me.tb팩스 = New System.Windows.Forms.TextBox
        Me.bt인쇄 = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(836, 394)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(836, 394)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(836, 394)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'up1
        '
        Me.up1.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up1.Location = New System.Drawing.Point(601, 83)
        Me.up1.Name = "up1"
        Me.up1.Size = New System.Drawing.Size(43, 25)
        Me.up1.TabIndex = 3
        Me.up1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(12, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(152, 30)
        Me.Button1.TabIndex = 4
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(195, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(137, 30)
        Me.Button2.TabIndex = 5
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(366, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(239, 30)
        Me.Button3.TabIndex = 6
        Me.Button3.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt취소.FlatAppearance.BorderSize = 0
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt취소.Location = New System.Drawing.Point(720, 301)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(87, 75)
        Me.bt취소.TabIndex = 7
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt다음
        '
        Me.bt다음.BackColor = System.Drawing.Color.Transparent
        Me.bt다음.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt다음.FlatAppearance.BorderSize = 0
        Me.bt다음.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt다음.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt다음.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다음.Location = New System.Drawing.Point(720, 57)
        Me.bt다음.Name = "bt다음"
        Me.bt다음.Size = New System.Drawing.Size(87, 75)
        Me.bt다음.TabIndex = 8
        Me.bt다음.UseVisualStyleBackColor = False
        '
        'bt이전단계
        '
        Me.bt이전단계.BackColor = System.Drawing.Color.Transparent
        Me.bt이전단계.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt이전단계.FlatAppearance.BorderSize = 0
        Me.bt이전단계.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt이전단계.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt이전단계.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt이전단계.Location = New System.Drawing.Point(720, 151)
        Me.bt이전단계.Name = "bt이전단계"
        Me.bt이전단계.Size = New System.Drawing.Size(87, 75)
        Me.bt이전단계.TabIndex = 9
        Me.bt이전단계.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderSize = 0
        Me.bt도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt도움말.Location = New System.Drawing.Point(803, 6)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(21, 17)
        Me.bt도움말.TabIndex = 10
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.CustomFormat = ""
        Me.dt1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(119, 272)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(215, 26)
        Me.dt1.TabIndex = 11
        '
        'lb입금액
        '
        Me.lb입금액.BackColor = System.Drawing.Color.DarkKhaki
        Me.lb입금액.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb입금액.Location = New System.Drawing.Point(119, 301)
        Me.lb입금액.Name = "lb입금액"
        Me.lb입금액.Size = New System.Drawing.Size(135, 24)
        Me.lb입금액.TabIndex = 12
        Me.lb입금액.Text = ""
        Me.lb입금액.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt클립보드복사
        '
        Me.bt클립보드복사.BackColor = System.Drawing.Color.Transparent
        Me.bt클립보드복사.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt클립보드복사.FlatAppearance.BorderSize = 0
        Me.bt클립보드복사.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt클립보드복사.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt클립보드복사.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt클립보드복사.Location = New System.Drawing.Point(523, 338)
        Me.bt클립보드복사.Name = "bt클립보드복사"
        Me.bt클립보드복사.Size = New System.Drawing.Size(137, 24)
        Me.bt클립보드복사.TabIndex = 13
        Me.bt클립보드복사.UseVisualStyleBackColor = False
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(120, 77)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(255, 22)
        Me.tb상호.TabIndex = 14
        '
        'tb담당
        '
        Me.tb담당.AcceptsReturn = True
        Me.tb담당.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb담당.Location = New System.Drawing.Point(120, 105)
        Me.tb담당.Name = "tb담당"
        Me.tb담당.Size = New System.Drawing.Size(255, 22)
        Me.tb담당.TabIndex = 15
        '
        'tb전화
        '
        Me.tb전화.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전화.Location = New System.Drawing.Point(120, 133)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Size = New System.Drawing.Size(255, 22)
        Me.tb전화.TabIndex = 16
        '
        'tb휴대폰
        '
        Me.tb휴대폰.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대폰.Location = New System.Drawing.Point(120, 161)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Size = New System.Drawing.Size(255, 22)
        Me.tb휴대폰.TabIndex = 17
        '
        'tb이메일
        '
        Me.tb이메일.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb이메일.Location = New System.Drawing.Point(119, 244)
        Me.tb이메일.Name = "tb이메일"
        Me.tb이메일.Size = New System.Drawing.Size(233, 22)
        Me.tb이메일.TabIndex = 18
        '
        'tb주소
        '
        Me.tb주소.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb주소.Location = New System.Drawing.Point(120, 217)
        Me.tb주소.Name = "tb주소"
        Me.tb주소.Size = New System.Drawing.Size(575, 22)
        Me.tb주소.TabIndex = 19
        '
        'tb입금자명
        '
        Me.tb입금자명.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb입금자명.Location = New System.Drawing.Point(120, 245)
        Me.tb입금자명.Name = "tb입금자명"
        Me.tb입금자명.Size = New System.Drawing.Size(212, 22)
        Me.tb입금자명.TabIndex = 20
        '
        'up2
        '
        Me.up2.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up2.Location = New System.Drawing.Point(601, 110)
        Me.up2.Name = "up2"
        Me.up2.Size = New System.Drawing.Size(43, 25)
        Me.up2.TabIndex = 21
        '
        'up3
        '
        Me.up3.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up3.Location = New System.Drawing.Point(601, 139)
        Me.up3.Name = "up3"
        Me.up3.Size = New System.Drawing.Size(43, 25)
        Me.up3.TabIndex = 22
        '
        'up4
        '
        Me.up4.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up4.Location = New System.Drawing.Point(601, 166)
        Me.up4.Name = "up4"
        Me.up4.Size = New System.Drawing.Size(43, 25)
        Me.up4.TabIndex = 23
        '
        'up5
        '
        Me.up5.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up5.Location = New System.Drawing.Point(601, 194)
        Me.up5.Name = "up5"
        Me.up5.Size = New System.Drawing.Size(43, 25)
        Me.up5.TabIndex = 24
        '
        'up6
        '
        Me.up6.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up6.Location = New System.Drawing.Point(601, 222)
        Me.up6.Name = "up6"
        Me.up6.Size = New System.Drawing.Size(43, 25)
        Me.up6.TabIndex = 25
        '
        'up7
        '
        Me.up7.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up7.Location = New System.Drawing.Point(601, 250)
        Me.up7.Name = "up7"
        Me.up7.Size = New System.Drawing.Size(43, 25)
        Me.up7.TabIndex = 26
        '
        'up8
        '
        Me.up8.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up8.Location = New System.Drawing.Point(601, 278)
        Me.up8.Name = "up8"
        Me.up8.Size = New System.Drawing.Size(43, 25)
        Me.up8.TabIndex = 27
        '
        'up9
        '
        Me.up9.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up9.Location = New System.Drawing.Point(601, 306)
        Me.up9.Name = "up9"
        Me.up9.Size = New System.Drawing.Size(43, 25)
        Me.up9.TabIndex = 28
        '
        'up10
        '
        Me.up10.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up10.Location = New System.Drawing.Point(601, 335)
        Me.up10.Name = "up10"
        Me.up10.Size = New System.Drawing.Size(43, 25)
        Me.up10.TabIndex = 29
        '
        'lb총금액
        '
        Me.lb총금액.BackColor = System.Drawing.Color.DarkKhaki
        Me.lb총금액.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총금액.Location = New System.Drawing.Point(12, 361)
        Me.lb총금액.Name = "lb총금액"
        Me.lb총금액.Size = New System.Drawing.Size(584, 24)
        Me.lb총금액.TabIndex = 30
        Me.lb총금액.Text = ""
        Me.lb총금액.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lb총수량
        '
        Me.lb총수량.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb총수량.Location = New System.Drawing.Point(601, 363)
        Me.lb총수량.Name = "lb총수량"
        Me.lb총수량.Size = New System.Drawing.Size(34, 22)
        Me.lb총수량.TabIndex = 31
        Me.lb총수량.Text = ""
        Me.lb총수량.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt샘플1
        '
        Me.bt샘플1.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플1.FlatAppearance.BorderSize = 0
        Me.bt샘플1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플1.Location = New System.Drawing.Point(657, 85)
        Me.bt샘플1.Name = "bt샘플1"
        Me.bt샘플1.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플1.TabIndex = 32
        Me.bt샘플1.UseVisualStyleBackColor = False
        '
        'bt샘플2
        '
        Me.bt샘플2.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플2.FlatAppearance.BorderSize = 0
        Me.bt샘플2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플2.Location = New System.Drawing.Point(657, 114)
        Me.bt샘플2.Name = "bt샘플2"
        Me.bt샘플2.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플2.TabIndex = 33
        Me.bt샘플2.UseVisualStyleBackColor = False
        '
        'bt샘플3
        '
        Me.bt샘플3.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플3.FlatAppearance.BorderSize = 0
        Me.bt샘플3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플3.Location = New System.Drawing.Point(657, 140)
        Me.bt샘플3.Name = "bt샘플3"
        Me.bt샘플3.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플3.TabIndex = 34
        Me.bt샘플3.UseVisualStyleBackColor = False
        '
        'bt샘플4
        '
        Me.bt샘플4.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플4.FlatAppearance.BorderSize = 0
        Me.bt샘플4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플4.Location = New System.Drawing.Point(657, 170)
        Me.bt샘플4.Name = "bt샘플4"
        Me.bt샘플4.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플4.TabIndex = 35
        Me.bt샘플4.UseVisualStyleBackColor = False
        '
        'bt샘플5
        '
        Me.bt샘플5.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플5.FlatAppearance.BorderSize = 0
        Me.bt샘플5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플5.Location = New System.Drawing.Point(657, 198)
        Me.bt샘플5.Name = "bt샘플5"
        Me.bt샘플5.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플5.TabIndex = 36
        Me.bt샘플5.UseVisualStyleBackColor = False
        '
        'bt샘플6
        '
        Me.bt샘플6.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플6.FlatAppearance.BorderSize = 0
        Me.bt샘플6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플6.Location = New System.Drawing.Point(657, 226)
        Me.bt샘플6.Name = "bt샘플6"
        Me.bt샘플6.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플6.TabIndex = 37
        Me.bt샘플6.UseVisualStyleBackColor = False
        '
        'bt샘플7
        '
        Me.bt샘플7.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플7.FlatAppearance.BorderSize = 0
        Me.bt샘플7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플7.Location = New System.Drawing.Point(657, 252)
        Me.bt샘플7.Name = "bt샘플7"
        Me.bt샘플7.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플7.TabIndex = 38
        Me.bt샘플7.UseVisualStyleBackColor = False
        '
        'bt샘플8
        '
        Me.bt샘플8.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플8.FlatAppearance.BorderSize = 0
        Me.bt샘플8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플8.Location = New System.Drawing.Point(657, 282)
        Me.bt샘플8.Name = "bt샘플8"
        Me.bt샘플8.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플8.TabIndex = 39
        Me.bt샘플8.UseVisualStyleBackColor = False
        '
        'bt샘플9
        '
        Me.bt샘플9.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플9.FlatAppearance.BorderSize = 0
        Me.bt샘플9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플9.Location = New System.Drawing.Point(657, 309)
        Me.bt샘플9.Name = "bt샘플9"
        Me.bt샘플9.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플9.TabIndex = 40
        Me.bt샘플9.UseVisualStyleBackColor = False
        '
        'bt샘플10
        '
        Me.bt샘플10.BackColor = System.Drawing.Color.Transparent
        Me.bt샘플10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt샘플10.FlatAppearance.BorderSize = 0
        Me.bt샘플10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt샘플10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt샘플10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt샘플10.Location = New System.Drawing.Point(657, 337)
        Me.bt샘플10.Name = "bt샘플10"
        Me.bt샘플10.Size = New System.Drawing.Size(35, 20)
        Me.bt샘플10.TabIndex = 41
        Me.bt샘플10.UseVisualStyleBackColor = False
        '
        'cb겹
        '
        Me.cb겹.AutoCompleteCustomSource.AddRange(New String() {"", ""})
        Me.cb겹.BackColor = System.Drawing.Color.LightBlue
        Me.cb겹.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb겹.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb겹.FormattingEnabled = True
        Me.cb겹.Items.AddRange(New Object() {"", ""})
        Me.cb겹.Location = New System.Drawing.Point(349, 169)
        Me.cb겹.Name = "cb겹"
        Me.cb겹.Size = New System.Drawing.Size(39, 21)
        Me.cb겹.TabIndex = 42
        '
        'cb라인
        '
        Me.cb라인.AutoCompleteCustomSource.AddRange(New String() {"", ""})
        Me.cb라인.BackColor = System.Drawing.Color.LightBlue
        Me.cb라인.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb라인.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb라인.FormattingEnabled = True
        Me.cb라인.Items.AddRange(New Object() {"", ""})
        Me.cb라인.Location = New System.Drawing.Point(400, 169)
        Me.cb라인.Name = "cb라인"
        Me.cb라인.Size = New System.Drawing.Size(40, 21)
        Me.cb라인.TabIndex = 43
        '
        'ck사업자정보
        '
        Me.ck사업자정보.AutoSize = True
        Me.ck사업자정보.BackColor = System.Drawing.Color.Transparent
        Me.ck사업자정보.Location = New System.Drawing.Point(725, 199)
        Me.ck사업자정보.Name = "ck사업자정보"
        Me.ck사업자정보.Size = New System.Drawing.Size(15, 14)
        Me.ck사업자정보.TabIndex = 44
        Me.ck사업자정보.UseVisualStyleBackColor = False
        '
        'ck도장
        '
        Me.ck도장.AutoSize = True
        Me.ck도장.BackColor = System.Drawing.Color.Transparent
        Me.ck도장.Location = New System.Drawing.Point(725, 217)
        Me.ck도장.Name = "ck도장"
        Me.ck도장.Size = New System.Drawing.Size(15, 14)
        Me.ck도장.TabIndex = 45
        Me.ck도장.UseVisualStyleBackColor = False
        '
        'ck원산지관련
        '
        Me.ck원산지관련.AutoSize = True
        Me.ck원산지관련.BackColor = System.Drawing.Color.Transparent
        Me.ck원산지관련.Location = New System.Drawing.Point(725, 233)
        Me.ck원산지관련.Name = "ck원산지관련"
        Me.ck원산지관련.Size = New System.Drawing.Size(15, 14)
        Me.ck원산지관련.TabIndex = 46
        Me.ck원산지관련.UseVisualStyleBackColor = False
        '
        'ck기타정보
        '
        Me.ck기타정보.AutoSize = True
        Me.ck기타정보.BackColor = System.Drawing.Color.Transparent
        Me.ck기타정보.Location = New System.Drawing.Point(725, 250)
        Me.ck기타정보.Name = "ck기타정보"
        Me.ck기타정보.Size = New System.Drawing.Size(15, 14)
        Me.ck기타정보.TabIndex = 47
        Me.ck기타정보.UseVisualStyleBackColor = False
        '
        'rd발행희망
        '
        Me.rd발행희망.AutoSize = True
        Me.rd발행희망.Checked = True
        Me.rd발행희망.Location = New System.Drawing.Point(202, 81)
        Me.rd발행희망.Name = "rd발행희망"
        Me.rd발행희망.Size = New System.Drawing.Size(14, 13)
        Me.rd발행희망.TabIndex = 48
        Me.rd발행희망.TabStop = True
        Me.rd발행희망.UseVisualStyleBackColor = True
        '
        'rd발행안함
        '
        Me.rd발행안함.AutoSize = True
        Me.rd발행안함.Location = New System.Drawing.Point(268, 81)
        Me.rd발행안함.Name = "rd발행안함"
        Me.rd발행안함.Size = New System.Drawing.Size(14, 13)
        Me.rd발행안함.TabIndex = 49
        Me.rd발행안함.UseVisualStyleBackColor = True
        '
        'tb사업번호
        '
        Me.tb사업번호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호.Location = New System.Drawing.Point(119, 103)
        Me.tb사업번호.Name = "tb사업번호"
        Me.tb사업번호.Size = New System.Drawing.Size(233, 22)
        Me.tb사업번호.TabIndex = 50
        '
        'tb사업상호명
        '
        Me.tb사업상호명.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업상호명.Location = New System.Drawing.Point(119, 131)
        Me.tb사업상호명.Name = "tb사업상호명"
        Me.tb사업상호명.Size = New System.Drawing.Size(233, 22)
        Me.tb사업상호명.TabIndex = 51
        '
        'tb사업대표자명
        '
        Me.tb사업대표자명.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업대표자명.Location = New System.Drawing.Point(119, 159)
        Me.tb사업대표자명.Name = "tb사업대표자명"
        Me.tb사업대표자명.Size = New System.Drawing.Size(233, 22)
        Me.tb사업대표자명.TabIndex = 52
        '
        'tb사업업태
        '
        Me.tb사업업태.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업업태.Location = New System.Drawing.Point(119, 187)
        Me.tb사업업태.Name = "tb사업업태"
        Me.tb사업업태.Size = New System.Drawing.Size(233, 22)
        Me.tb사업업태.TabIndex = 53
        '
        'tb사업종목
        '
        Me.tb사업종목.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업종목.Location = New System.Drawing.Point(459, 189)
        Me.tb사업종목.Name = "tb사업종목"
        Me.tb사업종목.Size = New System.Drawing.Size(233, 22)
        Me.tb사업종목.TabIndex = 54
        '
        'tb사업주소
        '
        Me.tb사업주소.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업주소.Location = New System.Drawing.Point(119, 216)
        Me.tb사업주소.Name = "tb사업주소"
        Me.tb사업주소.Size = New System.Drawing.Size(573, 22)
        Me.tb사업주소.TabIndex = 55
        '
        'tb휴대폰세금용
        '
        Me.tb휴대폰세금용.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대폰세금용.Location = New System.Drawing.Point(577, 244)
        Me.tb휴대폰세금용.Name = "tb휴대폰세금용"
        Me.tb휴대폰세금용.Size = New System.Drawing.Size(115, 22)
        Me.tb휴대폰세금용.TabIndex = 56
        '
        'bt문자전송
        '
        Me.bt문자전송.BackColor = System.Drawing.Color.Transparent
        Me.bt문자전송.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt문자전송.FlatAppearance.BorderSize = 0
        Me.bt문자전송.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt문자전송.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt문자전송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt문자전송.Location = New System.Drawing.Point(387, 161)
        Me.bt문자전송.Name = "bt문자전송"
        Me.bt문자전송.Size = New System.Drawing.Size(57, 20)
        Me.bt문자전송.TabIndex = 57
        Me.bt문자전송.UseVisualStyleBackColor = False
        '
        'tb팩스
        '
        Me.tb팩스.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb팩스.Location = New System.Drawing.Point(456, 133)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(240, 22)
        Me.tb팩스.TabIndex = 58
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.Font = New System.Drawing.Font("", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인쇄.ForeColor = System.Drawing.Color.Black
        Me.bt인쇄.Location = New System.Drawing.Point(714, 248)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(100, 31)
        Me.bt인쇄.TabIndex = 59
        Me.bt인쇄.Text = ""
        '
        'PaperOrder1510
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(836, 394)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.tb팩스)
        Me.Controls.Add(Me.rd발행안함)
        Me.Controls.Add(Me.bt문자전송)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.tb휴대폰세금용)
        Me.Controls.Add(Me.tb이메일)
        Me.Controls.Add(Me.rd발행희망)
        Me.Controls.Add(Me.tb사업주소)
        Me.Controls.Add(Me.tb사업종목)
        Me.Controls.Add(Me.tb사업업태)
        Me.Controls.Add(Me.tb사업대표자명)
        Me.Controls.Add(Me.tb사업상호명)
        Me.Controls.Add(Me.tb사업번호)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.lb입금액)
        Me.Controls.Add(Me.up10)
        Me.Controls.Add(Me.up9)
        Me.Controls.Add(Me.up8)
        Me.Controls.Add(Me.up7)
        Me.Controls.Add(Me.up6)
        Me.Controls.Add(Me.up5)
        Me.Controls.Add(Me.up4)
        Me.Controls.Add(Me.up3)
        Me.Controls.Add(Me.up2)
        Me.Controls.Add(Me.ck기타정보)
        Me.Controls.Add(Me.ck원산지관련)
        Me.Controls.Add(Me.ck도장)
        Me.Controls.Add(Me.ck사업자정보)
        Me.Controls.Add(Me.cb라인)
        Me.Controls.Add(Me.cb겹)
        Me.Controls.Add(Me.bt샘플10)
        Me.Controls.Add(Me.bt샘플9)
        Me.Controls.Add(Me.bt샘플8)
        Me.Controls.Add(Me.bt샘플7)
        Me.Controls.Add(Me.bt샘플6)
        Me.Controls.Add(Me.bt샘플5)
        Me.Controls.Add(Me.bt샘플4)
        Me.Controls.Add(Me.bt샘플3)
        Me.Controls.Add(Me.bt샘플2)
        Me.Controls.Add(Me.bt샘플1)
        Me.Controls.Add(Me.up1)
        Me.Controls.Add(Me.lb총수량)
        Me.Controls.Add(Me.lb총금액)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tb입금자명)
        Me.Controls.Add(Me.tb주소)
        Me.Controls.Add(Me.tb휴대폰)
        Me.Controls.Add(Me.tb전화)
        Me.Controls.Add(Me.tb담당)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt클립보드복사)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt이전단계)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.bt다음)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaperOrder1510"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents up1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt다음 As System.Windows.Forms.Button
    Friend WithEvents bt이전단계 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lb입금액 As System.Windows.Forms.Label
    Friend WithEvents bt클립보드복사 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents tb담당 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents tb이메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소 As System.Windows.Forms.TextBox
    Friend WithEvents tb입금자명 As System.Windows.Forms.TextBox
    Friend WithEvents up2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb총금액 As System.Windows.Forms.Label
    Friend WithEvents lb총수량 As System.Windows.Forms.Label
    Friend WithEvents bt샘플1 As System.Windows.Forms.Button
    Friend WithEvents bt샘플2 As System.Windows.Forms.Button
    Friend WithEvents bt샘플3 As System.Windows.Forms.Button
    Friend WithEvents bt샘플4 As System.Windows.Forms.Button
    Friend WithEvents bt샘플5 As System.Windows.Forms.Button
    Friend WithEvents bt샘플6 As System.Windows.Forms.Button
    Friend WithEvents bt샘플7 As System.Windows.Forms.Button
    Friend WithEvents bt샘플8 As System.Windows.Forms.Button
    Friend WithEvents bt샘플9 As System.Windows.Forms.Button
    Friend WithEvents bt샘플10 As System.Windows.Forms.Button
    Friend WithEvents cb겹 As System.Windows.Forms.ComboBox
    Friend WithEvents cb라인 As System.Windows.Forms.ComboBox
    Friend WithEvents ck사업자정보 As System.Windows.Forms.CheckBox
    Friend WithEvents ck도장 As System.Windows.Forms.CheckBox
    Friend WithEvents ck원산지관련 As System.Windows.Forms.CheckBox
    Friend WithEvents ck기타정보 As System.Windows.Forms.CheckBox
    Friend WithEvents rd발행희망 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행안함 As System.Windows.Forms.RadioButton
    Friend WithEvents tb사업번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업상호명 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업대표자명 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업업태 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업종목 As System.Windows.Forms.TextBox
    Friend WithEvents tb사업주소 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰세금용 As System.Windows.Forms.TextBox
    Friend WithEvents bt문자전송 As System.Windows.Forms.Button
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
End Class
