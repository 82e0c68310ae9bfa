<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GuraeGet통장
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet통장))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tb이자율 = New System.Windows.Forms.TextBox()
        Me.tb지점 = New System.Windows.Forms.TextBox()
        Me.tb계좌번호 = New System.Windows.Forms.TextBox()
        Me.tb팩스 = New System.Windows.Forms.TextBox()
        Me.tb전화 = New System.Windows.Forms.TextBox()
        Me.Cb구분 = New System.Windows.Forms.ComboBox()
        Me.tb통장명 = New System.Windows.Forms.TextBox()
        Me.tb주소1 = New System.Windows.Forms.TextBox()
        Me.tb계좌개설은행 = New System.Windows.Forms.TextBox()
        Me.dt등록 = New System.Windows.Forms.DateTimePicker()
        Me.tb관리코드 = New System.Windows.Forms.TextBox()
        Me.tb우편번호1 = New System.Windows.Forms.TextBox()
        Me.tb비고4 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn은행찾기 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb예금주 = New System.Windows.Forms.TextBox()
        Me.dt만기일 = New System.Windows.Forms.DateTimePicker()
        Me.dt계좌개설일 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bt우편번호찾기1 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.rd도로명검색6 = New System.Windows.Forms.RadioButton()
        Me.rd도로명검색5 = New System.Windows.Forms.RadioButton()
        Me.rd지번검색 = New System.Windows.Forms.RadioButton()
        Me.bt연간거래 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(184, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = aywv(33555051)
        '
        'tb이자율
        '
        Me.tb이자율.BackColor = System.Drawing.Color.White
        Me.tb이자율.Font = New System.Drawing.Font(aywv(33555057), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb이자율.Location = New System.Drawing.Point(129, 167)
        Me.tb이자율.MaxLength = 6
        Me.tb이자율.Name = "tb이자율"
        Me.tb이자율.Size = New System.Drawing.Size(49, 23)
        Me.tb이자율.TabIndex = 10
        '
        'tb지점
        '
        Me.tb지점.BackColor = System.Drawing.Color.White
        Me.tb지점.Font = New System.Drawing.Font(aywv(33555085), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb지점.Location = New System.Drawing.Point(129, 109)
        Me.tb지점.MaxLength = 20
        Me.tb지점.Name = "tb지점"
        Me.tb지점.Size = New System.Drawing.Size(175, 23)
        Me.tb지점.TabIndex = 6
        '
        'tb계좌번호
        '
        Me.tb계좌번호.BackColor = System.Drawing.Color.White
        Me.tb계좌번호.Font = New System.Drawing.Font(aywv(33555111), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb계좌번호.Location = New System.Drawing.Point(458, 51)
        Me.tb계좌번호.Name = "tb계좌번호"
        Me.tb계좌번호.Size = New System.Drawing.Size(169, 23)
        Me.tb계좌번호.TabIndex = 3
        '
        'tb팩스
        '
        Me.tb팩스.BackColor = System.Drawing.Color.White
        Me.tb팩스.Font = New System.Drawing.Font(aywv(33555141), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb팩스.Location = New System.Drawing.Point(458, 21)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(169, 23)
        Me.tb팩스.TabIndex = 1
        '
        'tb전화
        '
        Me.tb전화.BackColor = System.Drawing.Color.White
        Me.tb전화.Font = New System.Drawing.Font(aywv(33555167), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전화.Location = New System.Drawing.Point(129, 22)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Size = New System.Drawing.Size(175, 23)
        Me.tb전화.TabIndex = 0
        '
        'Cb구분
        '
        Me.Cb구분.BackColor = System.Drawing.Color.White
        Me.Cb구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cb구분.FormattingEnabled = True
        Me.Cb구분.Location = New System.Drawing.Point(129, 22)
        Me.Cb구분.Name = "Cb구분"
        Me.Cb구분.Size = New System.Drawing.Size(175, 23)
        Me.Cb구분.TabIndex = 0
        '
        'tb통장명
        '
        Me.tb통장명.BackColor = System.Drawing.Color.White
        Me.tb통장명.Font = New System.Drawing.Font(aywv(33555205), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb통장명.Location = New System.Drawing.Point(129, 51)
        Me.tb통장명.Name = "tb통장명"
        Me.tb통장명.Size = New System.Drawing.Size(175, 23)
        Me.tb통장명.TabIndex = 2
        '
        'tb주소1
        '
        Me.tb주소1.BackColor = System.Drawing.Color.White
        Me.tb주소1.Font = New System.Drawing.Font(aywv(33555233), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb주소1.Location = New System.Drawing.Point(129, 80)
        Me.tb주소1.Name = "tb주소1"
        Me.tb주소1.Size = New System.Drawing.Size(498, 23)
        Me.tb주소1.TabIndex = 3
        '
        'tb계좌개설은행
        '
        Me.tb계좌개설은행.BackColor = System.Drawing.Color.White
        Me.tb계좌개설은행.Font = New System.Drawing.Font(aywv(33555261), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb계좌개설은행.Location = New System.Drawing.Point(129, 80)
        Me.tb계좌개설은행.Name = "tb계좌개설은행"
        Me.tb계좌개설은행.Size = New System.Drawing.Size(144, 23)
        Me.tb계좌개설은행.TabIndex = 4
        '
        'dt등록
        '
        Me.dt등록.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt등록.Font = New System.Drawing.Font(aywv(33555295), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt등록.Location = New System.Drawing.Point(459, 22)
        Me.dt등록.Name = "dt등록"
        Me.dt등록.Size = New System.Drawing.Size(168, 23)
        Me.dt등록.TabIndex = 1
        '
        'tb관리코드
        '
        Me.tb관리코드.Font = New System.Drawing.Font(aywv(33555321), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb관리코드.Location = New System.Drawing.Point(459, 109)
        Me.tb관리코드.Name = "tb관리코드"
        Me.tb관리코드.Size = New System.Drawing.Size(169, 23)
        Me.tb관리코드.TabIndex = 7
        '
        'tb우편번호1
        '
        Me.tb우편번호1.Font = New System.Drawing.Font(aywv(33555351), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb우편번호1.Location = New System.Drawing.Point(129, 51)
        Me.tb우편번호1.Name = "tb우편번호1"
        Me.tb우편번호1.Size = New System.Drawing.Size(144, 23)
        Me.tb우편번호1.TabIndex = 2
        Me.tb우편번호1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tb비고4
        '
        Me.tb비고4.Font = New System.Drawing.Font(aywv(33555383), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고4.Location = New System.Drawing.Point(129, 111)
        Me.tb비고4.Multiline = True
        Me.tb비고4.Name = "tb비고4"
        Me.tb비고4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb비고4.Size = New System.Drawing.Size(499, 68)
        Me.tb비고4.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn은행찾기)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.tb예금주)
        Me.GroupBox1.Controls.Add(Me.dt만기일)
        Me.GroupBox1.Controls.Add(Me.dt계좌개설일)
        Me.GroupBox1.Controls.Add(Me.Cb구분)
        Me.GroupBox1.Controls.Add(Me.tb관리코드)
        Me.GroupBox1.Controls.Add(Me.dt등록)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tb이자율)
        Me.GroupBox1.Controls.Add(Me.tb계좌개설은행)
        Me.GroupBox1.Controls.Add(Me.tb통장명)
        Me.GroupBox1.Controls.Add(Me.tb지점)
        Me.GroupBox1.Controls.Add(Me.tb계좌번호)
        Me.GroupBox1.Font = New System.Drawing.Font(aywv(33555409), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(659, 201)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = aywv(33555445)
        '
        'btn은행찾기
        '
        Me.btn은행찾기.BackColor = System.Drawing.Color.Transparent
        Me.btn은행찾기.BackgroundImage = CType(resources.GetObject("btn은행찾기.BackgroundImage"), System.Drawing.Image)
        Me.btn은행찾기.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn은행찾기.FlatAppearance.BorderSize = 0
        Me.btn은행찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn은행찾기.Font = New System.Drawing.Font(aywv(33555507), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn은행찾기.ForeColor = System.Drawing.Color.Black
        Me.btn은행찾기.Location = New System.Drawing.Point(279, 78)
        Me.btn은행찾기.Name = "btn은행찾기"
        Me.btn은행찾기.Size = New System.Drawing.Size(25, 25)
        Me.btn은행찾기.TabIndex = 16
        Me.btn은행찾기.TabStop = False
        Me.btn은행찾기.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font(aywv(33555539), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button11.Location = New System.Drawing.Point(353, 138)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(85, 23)
        Me.Button11.TabIndex = 21
        Me.Button11.TabStop = False
        Me.Button11.Text = aywv(33555573)
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font(aywv(33555585), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.Location = New System.Drawing.Point(353, 108)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(85, 23)
        Me.Button10.TabIndex = 19
        Me.Button10.TabStop = False
        Me.Button10.Text = aywv(33555619)
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font(aywv(33555631), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button9.Location = New System.Drawing.Point(353, 79)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 23)
        Me.Button9.TabIndex = 17
        Me.Button9.TabStop = False
        Me.Button9.Text = aywv(33555663)
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font(aywv(33555677), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button8.Location = New System.Drawing.Point(353, 50)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(85, 23)
        Me.Button8.TabIndex = 14
        Me.Button8.TabStop = False
        Me.Button8.Text = aywv(33555709)
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font(aywv(33555723), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.Location = New System.Drawing.Point(353, 22)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(85, 23)
        Me.Button7.TabIndex = 12
        Me.Button7.TabStop = False
        Me.Button7.Text = aywv(33555755)
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font(aywv(33555785), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.Location = New System.Drawing.Point(23, 167)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(85, 23)
        Me.Button6.TabIndex = 22
        Me.Button6.TabStop = False
        Me.Button6.Text = aywv(33555819)
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font(aywv(33555843), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button5.Location = New System.Drawing.Point(23, 138)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(85, 23)
        Me.Button5.TabIndex = 20
        Me.Button5.TabStop = False
        Me.Button5.Text = aywv(33555877)
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font(aywv(33555903), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(23, 109)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 23)
        Me.Button4.TabIndex = 18
        Me.Button4.TabStop = False
        Me.Button4.Text = aywv(33555937)
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font(aywv(33555961), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(23, 80)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 23)
        Me.Button3.TabIndex = 15
        Me.Button3.TabStop = False
        Me.Button3.Text = aywv(33555997)
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font(aywv(33556019), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(23, 51)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 23)
        Me.Button2.TabIndex = 13
        Me.Button2.TabStop = False
        Me.Button2.Text = aywv(33556051)
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font(aywv(33556089), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(23, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.TabStop = False
        Me.Button1.Text = aywv(33556121)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tb예금주
        '
        Me.tb예금주.BackColor = System.Drawing.Color.White
        Me.tb예금주.Font = New System.Drawing.Font(aywv(33556129), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb예금주.Location = New System.Drawing.Point(458, 80)
        Me.tb예금주.Name = "tb예금주"
        Me.tb예금주.Size = New System.Drawing.Size(169, 23)
        Me.tb예금주.TabIndex = 5
        '
        'dt만기일
        '
        Me.dt만기일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt만기일.Font = New System.Drawing.Font(aywv(33556157), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt만기일.Location = New System.Drawing.Point(459, 138)
        Me.dt만기일.Name = "dt만기일"
        Me.dt만기일.Size = New System.Drawing.Size(169, 23)
        Me.dt만기일.TabIndex = 9
        '
        'dt계좌개설일
        '
        Me.dt계좌개설일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt계좌개설일.Font = New System.Drawing.Font(aywv(33556185), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt계좌개설일.Location = New System.Drawing.Point(129, 138)
        Me.dt계좌개설일.Name = "dt계좌개설일"
        Me.dt계좌개설일.Size = New System.Drawing.Size(175, 23)
        Me.dt계좌개설일.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bt우편번호찾기1)
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.Button15)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.rd도로명검색6)
        Me.GroupBox2.Controls.Add(Me.rd도로명검색5)
        Me.GroupBox2.Controls.Add(Me.tb전화)
        Me.GroupBox2.Controls.Add(Me.tb비고4)
        Me.GroupBox2.Controls.Add(Me.rd지번검색)
        Me.GroupBox2.Controls.Add(Me.tb주소1)
        Me.GroupBox2.Controls.Add(Me.tb팩스)
        Me.GroupBox2.Controls.Add(Me.tb우편번호1)
        Me.GroupBox2.Font = New System.Drawing.Font(aywv(33556219), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(20, 227)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(659, 200)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = aywv(33556255)
        '
        'bt우편번호찾기1
        '
        Me.bt우편번호찾기1.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호찾기1.BackgroundImage = CType(resources.GetObject("bt우편번호찾기1.BackgroundImage"), System.Drawing.Image)
        Me.bt우편번호찾기1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bt우편번호찾기1.FlatAppearance.BorderSize = 0
        Me.bt우편번호찾기1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호찾기1.Font = New System.Drawing.Font(aywv(33556321), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt우편번호찾기1.ForeColor = System.Drawing.Color.Black
        Me.bt우편번호찾기1.Location = New System.Drawing.Point(279, 49)
        Me.bt우편번호찾기1.Name = "bt우편번호찾기1"
        Me.bt우편번호찾기1.Size = New System.Drawing.Size(25, 25)
        Me.bt우편번호찾기1.TabIndex = 8
        Me.bt우편번호찾기1.TabStop = False
        Me.bt우편번호찾기1.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font(aywv(33556365), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button16.Location = New System.Drawing.Point(353, 21)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(85, 23)
        Me.Button16.TabIndex = 6
        Me.Button16.TabStop = False
        Me.Button16.Text = aywv(33556399)
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font(aywv(33556431), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button15.Location = New System.Drawing.Point(22, 111)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(85, 23)
        Me.Button15.TabIndex = 13
        Me.Button15.TabStop = False
        Me.Button15.Text = aywv(33556465)
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font(aywv(33556493), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button14.Location = New System.Drawing.Point(23, 80)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(85, 23)
        Me.Button14.TabIndex = 12
        Me.Button14.TabStop = False
        Me.Button14.Text = aywv(33556527)
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font(aywv(33556555), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button13.Location = New System.Drawing.Point(23, 52)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(85, 23)
        Me.Button13.TabIndex = 7
        Me.Button13.TabStop = False
        Me.Button13.Text = aywv(33556589)
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font(aywv(33556617), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button12.Location = New System.Drawing.Point(23, 22)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(85, 23)
        Me.Button12.TabIndex = 5
        Me.Button12.TabStop = False
        Me.Button12.Text = aywv(33556651)
        Me.Button12.UseVisualStyleBackColor = False
        '
        'rd도로명검색6
        '
        Me.rd도로명검색6.AutoSize = True
        Me.rd도로명검색6.Font = New System.Drawing.Font(aywv(33556663), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd도로명검색6.Location = New System.Drawing.Point(476, 54)
        Me.rd도로명검색6.Name = "rd도로명검색6"
        Me.rd도로명검색6.Size = New System.Drawing.Size(68, 19)
        Me.rd도로명검색6.TabIndex = 11
        Me.rd도로명검색6.Text = aywv(33556697)
        Me.rd도로명검색6.UseVisualStyleBackColor = True
        Me.rd도로명검색6.Visible = False
        '
        'rd도로명검색5
        '
        Me.rd도로명검색5.AutoSize = True
        Me.rd도로명검색5.Font = New System.Drawing.Font(aywv(33556709), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd도로명검색5.ForeColor = System.Drawing.Color.Blue
        Me.rd도로명검색5.Location = New System.Drawing.Point(409, 53)
        Me.rd도로명검색5.Name = "rd도로명검색5"
        Me.rd도로명검색5.Size = New System.Drawing.Size(61, 19)
        Me.rd도로명검색5.TabIndex = 10
        Me.rd도로명검색5.Text = aywv(33556743)
        Me.rd도로명검색5.UseVisualStyleBackColor = True
        '
        'rd지번검색
        '
        Me.rd지번검색.AutoSize = True
        Me.rd지번검색.Font = New System.Drawing.Font(aywv(33556753), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd지번검색.Location = New System.Drawing.Point(354, 53)
        Me.rd지번검색.Name = "rd지번검색"
        Me.rd지번검색.Size = New System.Drawing.Size(49, 19)
        Me.rd지번검색.TabIndex = 9
        Me.rd지번검색.Text = aywv(33556787)
        Me.rd지번검색.UseVisualStyleBackColor = True
        '
        'bt연간거래
        '
        Me.bt연간거래.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.bt연간거래.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.bt연간거래.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt연간거래.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt연간거래.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt연간거래.Font = New System.Drawing.Font(aywv(33556795), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt연간거래.Location = New System.Drawing.Point(20, 440)
        Me.bt연간거래.Name = "bt연간거래"
        Me.bt연간거래.Size = New System.Drawing.Size(117, 35)
        Me.bt연간거래.TabIndex = 2
        Me.bt연간거래.Text = aywv(33556825)
        Me.bt연간거래.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt취소.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt취소.Font = New System.Drawing.Font(aywv(33556851), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.Location = New System.Drawing.Point(562, 440)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(117, 35)
        Me.bt취소.TabIndex = 4
        Me.bt취소.Text = aywv(33556889)
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt저장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장.Font = New System.Drawing.Font(aywv(33556897), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(439, 440)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(117, 35)
        Me.bt저장.TabIndex = 3
        Me.bt저장.Text = aywv(33556973)
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'GuraeGet통장
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(703, 495)
        Me.Controls.Add(Me.bt연간거래)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(719, 534)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(719, 534)
        Me.Name = "GuraeGet통장"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = aywv(33557065)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb이자율 As System.Windows.Forms.TextBox
    Friend WithEvents tb지점 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb팩스 As System.Windows.Forms.TextBox
    Friend WithEvents tb전화 As System.Windows.Forms.TextBox
    Friend WithEvents Cb구분 As System.Windows.Forms.ComboBox
    Friend WithEvents tb통장명 As System.Windows.Forms.TextBox
    Friend WithEvents tb주소1 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌개설은행 As System.Windows.Forms.TextBox
    Friend WithEvents dt등록 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents tb우편번호1 As System.Windows.Forms.TextBox
    Friend WithEvents tb비고4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dt만기일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt계좌개설일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb예금주 As System.Windows.Forms.TextBox
    Friend WithEvents rd도로명검색5 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지번검색 As System.Windows.Forms.RadioButton
    Friend WithEvents rd도로명검색6 As System.Windows.Forms.RadioButton
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents bt연간거래 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents btn은행찾기 As System.Windows.Forms.Button
    Friend WithEvents bt우편번호찾기1 As System.Windows.Forms.Button
End Class
