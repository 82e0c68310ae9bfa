Partial Class SOYO
	Inherits System.Windows.Forms.Form

	'Form은 Windows Form 디자이너의 Dispose와 목록을 지웁니다.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Windows Form 디자이너에 필요합니다.
	Private components As System.ComponentModel.IContainer

	Friend WithEvents tb품목시작범위 As System.Windows.Forms.TextBox
	Friend WithEvents tb품목끝범위 As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
	Friend WithEvents cb품목정렬 As System.Windows.Forms.ComboBox
	Friend WithEvents ck복수 As System.Windows.Forms.CheckBox
	Friend WithEvents gb품목입력 As System.Windows.Forms.GroupBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents tb규격 As System.Windows.Forms.TextBox
	Friend WithEvents tb품명 As System.Windows.Forms.TextBox
	Friend WithEvents bt품목선택 As System.Windows.Forms.Button
	Friend WithEvents lb전체품목 As System.Windows.Forms.Label
	Friend WithEvents gb품목범위 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents tb생산수량 As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents gbLOT As System.Windows.Forms.GroupBox
	Friend WithEvents rd대분류가능 As System.Windows.Forms.RadioButton
	Friend WithEvents rd대분류필요 As System.Windows.Forms.RadioButton
	Friend WithEvents rd관리코드 As System.Windows.Forms.RadioButton
	Friend WithEvents rd가능 As System.Windows.Forms.RadioButton
	Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
	Friend WithEvents bt종료 As System.Windows.Forms.Button
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents cb레벨 As System.Windows.Forms.ComboBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents cb다중BOM As System.Windows.Forms.ComboBox
	Friend WithEvents bt인쇄 As System.Windows.Forms.Button
	'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정하십시오.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SOYO))
            Me.ck복수 = New System.Windows.Forms.CheckBox()
            Me.gb품목범위 = New System.Windows.Forms.GroupBox()
            Me.lb전체품목 = New System.Windows.Forms.Label()
            Me.tb품목시작범위 = New System.Windows.Forms.TextBox()
            Me.tb품목끝범위 = New System.Windows.Forms.TextBox()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.bt출력대분류 = New System.Windows.Forms.Button()
            Me.cb품목정렬 = New System.Windows.Forms.ComboBox()
            Me.gb품목입력 = New System.Windows.Forms.GroupBox()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.tb규격 = New System.Windows.Forms.TextBox()
            Me.tb품명 = New System.Windows.Forms.TextBox()
            Me.bt품목선택 = New System.Windows.Forms.Button()
            Me.GroupBox1 = New System.Windows.Forms.GroupBox()
            Me.tb생산수량 = New System.Windows.Forms.TextBox()
            Me.GroupBox2 = New System.Windows.Forms.GroupBox()
            Me.cb양식 = New System.Windows.Forms.ComboBox()
            Me.gbLOT = New System.Windows.Forms.GroupBox()
            Me.rd가능 = New System.Windows.Forms.RadioButton()
            Me.rd관리코드 = New System.Windows.Forms.RadioButton()
            Me.rd대분류필요 = New System.Windows.Forms.RadioButton()
            Me.rd대분류가능 = New System.Windows.Forms.RadioButton()
            Me.TextBox2 = New System.Windows.Forms.TextBox()
            Me.Label6 = New System.Windows.Forms.Label()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.TextBox1 = New System.Windows.Forms.TextBox()
            Me.bt종료 = New System.Windows.Forms.Button()
            Me.bt인쇄 = New System.Windows.Forms.Button()
            Me.GroupBox3 = New System.Windows.Forms.GroupBox()
            Me.cb레벨 = New System.Windows.Forms.ComboBox()
            Me.Label7 = New System.Windows.Forms.Label()
            Me.cb다중BOM = New System.Windows.Forms.ComboBox()
            Me.gb품목범위.SuspendLayout
            Me.gb품목입력.SuspendLayout
            Me.GroupBox1.SuspendLayout
            Me.GroupBox2.SuspendLayout
            Me.gbLOT.SuspendLayout
            Me.GroupBox3.SuspendLayout
            Me.SuspendLayout
            '
            'ck복수
            '
            Me.ck복수.Location = New System.Drawing.Point(8, 8)
            Me.ck복수.Name = "ck복수"
            Me.ck복수.Size = New System.Drawing.Size(104, 24)
            Me.ck복수.TabIndex = 0
            Me.ck복수.Text = "복수입력"
            '
            'gb품목범위
            '
            Me.gb품목범위.Controls.Add(Me.lb전체품목)
            Me.gb품목범위.Controls.Add(Me.tb품목시작범위)
            Me.gb품목범위.Controls.Add(Me.tb품목끝범위)
            Me.gb품목범위.Controls.Add(Me.Label2)
            Me.gb품목범위.Controls.Add(Me.Label3)
            Me.gb품목범위.Controls.Add(Me.bt출력대분류)
            Me.gb품목범위.Controls.Add(Me.cb품목정렬)
            Me.gb품목범위.Location = New System.Drawing.Point(8, 200)
            Me.gb품목범위.Name = "gb품목범위"
            Me.gb품목범위.Size = New System.Drawing.Size(232, 168)
            Me.gb품목범위.TabIndex = 92
            Me.gb품목범위.TabStop = false
            Me.gb품목범위.Text = "범위 입력"
            '
            'lb전체품목
            '
            Me.lb전체품목.AutoSize = true
            Me.lb전체품목.ForeColor = System.Drawing.Color.Blue
            Me.lb전체품목.Location = New System.Drawing.Point(72, 144)
            Me.lb전체품목.Name = "lb전체품목"
            Me.lb전체품목.Size = New System.Drawing.Size(149, 12)
            Me.lb전체품목.TabIndex = 83
            Me.lb전체품목.Text = "범위내 전체 품목 선택"
            Me.lb전체품목.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'tb품목시작범위
            '
            Me.tb품목시작범위.Location = New System.Drawing.Point(16, 96)
            Me.tb품목시작범위.Name = "tb품목시작범위"
            Me.tb품목시작범위.Size = New System.Drawing.Size(96, 21)
            Me.tb품목시작범위.TabIndex = 0
            '
            'tb품목끝범위
            '
            Me.tb품목끝범위.Location = New System.Drawing.Point(120, 96)
            Me.tb품목끝범위.Name = "tb품목끝범위"
            Me.tb품목끝범위.Size = New System.Drawing.Size(96, 21)
            Me.tb품목끝범위.TabIndex = 1
            '
            'Label2
            '
            Me.Label2.AutoSize = true
            Me.Label2.Location = New System.Drawing.Point(184, 120)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(29, 12)
            Me.Label2.TabIndex = 9
            Me.Label2.Text = "~끝"
            Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'Label3
            '
            Me.Label3.AutoSize = true
            Me.Label3.Location = New System.Drawing.Point(80, 120)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(29, 12)
            Me.Label3.TabIndex = 10
            Me.Label3.Text = "시작~"
            Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'bt출력대분류
            '
            Me.bt출력대분류.Location = New System.Drawing.Point(80, 56)
            Me.bt출력대분류.Name = "bt출력대분류"
            Me.bt출력대분류.Size = New System.Drawing.Size(136, 32)
            Me.bt출력대분류.TabIndex = 75
            Me.bt출력대분류.Text = "출력PSLIP"
            '
            'cb품목정렬
            '
            Me.cb품목정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb품목정렬.Location = New System.Drawing.Point(16, 24)
            Me.cb품목정렬.Name = "cb품목정렬"
            Me.cb품목정렬.Size = New System.Drawing.Size(200, 20)
            Me.cb품목정렬.TabIndex = 73
            '
            'gb품목입력
            '
            Me.gb품목입력.Controls.Add(Me.Label4)
            Me.gb품목입력.Controls.Add(Me.Label1)
            Me.gb품목입력.Controls.Add(Me.tb규격)
            Me.gb품목입력.Controls.Add(Me.tb품명)
            Me.gb품목입력.Controls.Add(Me.bt품목선택)
            Me.gb품목입력.Location = New System.Drawing.Point(8, 40)
            Me.gb품목입력.Name = "gb품목입력"
            Me.gb품목입력.Size = New System.Drawing.Size(184, 144)
            Me.gb품목입력.TabIndex = 0
            Me.gb품목입력.TabStop = false
            Me.gb품목입력.Text = "품목입력"
            '
            'Label4
            '
            Me.Label4.AutoSize = true
            Me.Label4.Location = New System.Drawing.Point(8, 104)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(29, 12)
            Me.Label4.TabIndex = 47
            Me.Label4.Text = "규격"
            Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'Label1
            '
            Me.Label1.AutoSize = true
            Me.Label1.Location = New System.Drawing.Point(8, 72)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(29, 12)
            Me.Label1.TabIndex = 46
            Me.Label1.Text = "품명"
            Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'tb규격
            '
            Me.tb규격.Location = New System.Drawing.Point(40, 104)
            Me.tb규격.Name = "tb규격"
            Me.tb규격.Size = New System.Drawing.Size(128, 21)
            Me.tb규격.TabIndex = 1
            '
            'tb품명
            '
            Me.tb품명.Location = New System.Drawing.Point(40, 72)
            Me.tb품명.Name = "tb품명"
            Me.tb품명.Size = New System.Drawing.Size(128, 21)
            Me.tb품명.TabIndex = 0
            '
            'bt품목선택
            '
            Me.bt품목선택.Location = New System.Drawing.Point(40, 24)
            Me.bt품목선택.Name = "bt품목선택"
            Me.bt품목선택.Size = New System.Drawing.Size(128, 32)
            Me.bt품목선택.TabIndex = 3
            Me.bt품목선택.TabStop = false
            Me.bt품목선택.Text = "품목선택"
            '
            'GroupBox1
            '
            Me.GroupBox1.Controls.Add(Me.tb생산수량)
            Me.GroupBox1.Location = New System.Drawing.Point(248, 40)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(121, 64)
            Me.GroupBox1.TabIndex = 1
            Me.GroupBox1.TabStop = false
            Me.GroupBox1.Text = "생산수량"
            '
            'tb생산수량
            '
            Me.tb생산수량.Location = New System.Drawing.Point(16, 24)
            Me.tb생산수량.Name = "tb생산수량"
            Me.tb생산수량.Size = New System.Drawing.Size(48, 21)
            Me.tb생산수량.TabIndex = 0
            Me.tb생산수량.Text = "1"
            Me.tb생산수량.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'GroupBox2
            '
            Me.GroupBox2.Controls.Add(Me.cb양식)
            Me.GroupBox2.Location = New System.Drawing.Point(248, 120)
            Me.GroupBox2.Name = "GroupBox2"
            Me.GroupBox2.Size = New System.Drawing.Size(176, 64)
            Me.GroupBox2.TabIndex = 2
            Me.GroupBox2.TabStop = false
            Me.GroupBox2.Text = "출력양식"
            '
            'cb양식
            '
            Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb양식.Location = New System.Drawing.Point(16, 24)
            Me.cb양식.Name = "cb양식"
            Me.cb양식.Size = New System.Drawing.Size(144, 20)
            Me.cb양식.TabIndex = 0
            '
            'gbLOT
            '
            Me.gbLOT.Controls.Add(Me.rd가능)
            Me.gbLOT.Controls.Add(Me.rd관리코드)
            Me.gbLOT.Controls.Add(Me.rd대분류필요)
            Me.gbLOT.Controls.Add(Me.rd대분류가능)
            Me.gbLOT.Controls.Add(Me.TextBox2)
            Me.gbLOT.Controls.Add(Me.Label6)
            Me.gbLOT.Controls.Add(Me.Label5)
            Me.gbLOT.Controls.Add(Me.TextBox1)
            Me.gbLOT.Location = New System.Drawing.Point(248, 200)
            Me.gbLOT.Name = "gbLOT"
            Me.gbLOT.Size = New System.Drawing.Size(258, 168)
            Me.gbLOT.TabIndex = 98
            Me.gbLOT.TabStop = false
            Me.gbLOT.Text = "LOT++++++가변"
            '
            'rd가능
            '
            Me.rd가능.Location = New System.Drawing.Point(56, 136)
            Me.rd가능.Name = "rd가능"
            Me.rd가능.Size = New System.Drawing.Size(168, 24)
            Me.rd가능.TabIndex = 7
            Me.rd가능.Text = "LOT 관리 없음"
            '
            'rd관리코드
            '
            Me.rd관리코드.Location = New System.Drawing.Point(56, 112)
            Me.rd관리코드.Name = "rd관리코드"
            Me.rd관리코드.Size = New System.Drawing.Size(168, 24)
            Me.rd관리코드.TabIndex = 6
            Me.rd관리코드.Text = "제조업체 Lot 관리"
            '
            'rd대분류필요
            '
            Me.rd대분류필요.Location = New System.Drawing.Point(56, 88)
            Me.rd대분류필요.Name = "rd대분류필요"
            Me.rd대분류필요.Size = New System.Drawing.Size(168, 24)
            Me.rd대분류필요.TabIndex = 5
            Me.rd대분류필요.Text = "Lot 대분류 입력 필요"
            '
            'rd대분류가능
            '
            Me.rd대분류가능.Location = New System.Drawing.Point(56, 64)
            Me.rd대분류가능.Name = "rd대분류가능"
            Me.rd대분류가능.Size = New System.Drawing.Size(168, 24)
            Me.rd대분류가능.TabIndex = 4
            Me.rd대분류가능.Text = "Lot 대분류 입력 가능"
            '
            'TextBox2
            '
            Me.TextBox2.Location = New System.Drawing.Point(96, 40)
            Me.TextBox2.Name = "TextBox2"
            Me.TextBox2.Size = New System.Drawing.Size(80, 21)
            Me.TextBox2.TabIndex = 3
            Me.TextBox2.Text = "000000"
            Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'Label6
            '
            Me.Label6.AutoSize = true
            Me.Label6.Location = New System.Drawing.Point(16, 45)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(75, 12)
            Me.Label6.TabIndex = 1
            Me.Label6.Text = "소분류 코드"
            '
            'Label5
            '
            Me.Label5.AutoSize = true
            Me.Label5.Location = New System.Drawing.Point(16, 21)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(75, 12)
            Me.Label5.TabIndex = 0
            Me.Label5.Text = "아이템 코드"
            '
            'TextBox1
            '
            Me.TextBox1.Location = New System.Drawing.Point(96, 16)
            Me.TextBox1.Name = "TextBox1"
            Me.TextBox1.Size = New System.Drawing.Size(80, 21)
            Me.TextBox1.TabIndex = 2
            Me.TextBox1.Text = "000000"
            Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'bt종료
            '
            Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"),System.Drawing.Image)
            Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt종료.Location = New System.Drawing.Point(386, 56)
            Me.bt종료.Name = "bt종료"
            Me.bt종료.Size = New System.Drawing.Size(120, 48)
            Me.bt종료.TabIndex = 106
            Me.bt종료.TabStop = false
            Me.bt종료.Text = "종 료(&X)"
            '
            'bt인쇄
            '
            Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"),System.Drawing.Image)
            Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt인쇄.Location = New System.Drawing.Point(386, 8)
            Me.bt인쇄.Name = "bt인쇄"
            Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
            Me.bt인쇄.TabIndex = 3
            Me.bt인쇄.Text = "인     쇄"
            '
            'GroupBox3
            '
            Me.GroupBox3.Controls.Add(Me.cb레벨)
            Me.GroupBox3.Location = New System.Drawing.Point(430, 120)
            Me.GroupBox3.Name = "GroupBox3"
            Me.GroupBox3.Size = New System.Drawing.Size(76, 64)
            Me.GroupBox3.TabIndex = 107
            Me.GroupBox3.TabStop = false
            Me.GroupBox3.Text = "레벨제한"
            '
            'cb레벨
            '
            Me.cb레벨.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb레벨.Location = New System.Drawing.Point(16, 24)
            Me.cb레벨.Name = "cb레벨"
            Me.cb레벨.Size = New System.Drawing.Size(48, 20)
            Me.cb레벨.TabIndex = 0
            '
            'Label7
            '
            Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
            Me.Label7.AutoSize = true
            Me.Label7.Location = New System.Drawing.Point(188, 14)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(57, 12)
            Me.Label7.TabIndex = 110
            Me.Label7.Text = "다중BOM"
            Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
            '
            'cb다중BOM
            '
            Me.cb다중BOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
            Me.cb다중BOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb다중BOM.Font = New System.Drawing.Font("굴림체", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129,Byte))
            Me.cb다중BOM.ItemHeight = 12
            Me.cb다중BOM.Items.AddRange(New Object() {"특별가격(환경)", "특별가격(사무용)", "특별가격(에어컨부속)", "", ""})
            Me.cb다중BOM.Location = New System.Drawing.Point(248, 10)
            Me.cb다중BOM.MaxDropDownItems = 30
            Me.cb다중BOM.Name = "cb다중BOM"
            Me.cb다중BOM.Size = New System.Drawing.Size(121, 20)
            Me.cb다중BOM.TabIndex = 109
            '
            'SOYO
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.ClientSize = New System.Drawing.Size(514, 444)
            Me.Controls.Add(Me.Label7)
            Me.Controls.Add(Me.cb다중BOM)
            Me.Controls.Add(Me.GroupBox3)
            Me.Controls.Add(Me.bt종료)
            Me.Controls.Add(Me.bt인쇄)
            Me.Controls.Add(Me.gbLOT)
            Me.Controls.Add(Me.GroupBox2)
            Me.Controls.Add(Me.GroupBox1)
            Me.Controls.Add(Me.gb품목입력)
            Me.Controls.Add(Me.gb품목범위)
            Me.Controls.Add(Me.ck복수)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.MaximizeBox = false
            Me.Name = "SOYO"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "생산 BOM "
            Me.gb품목범위.ResumeLayout(false)
            Me.gb품목범위.PerformLayout
            Me.gb품목입력.ResumeLayout(false)
            Me.gb품목입력.PerformLayout
            Me.GroupBox1.ResumeLayout(false)
            Me.GroupBox1.PerformLayout
            Me.GroupBox2.ResumeLayout(false)
            Me.gbLOT.ResumeLayout(false)
            Me.gbLOT.PerformLayout
            Me.GroupBox3.ResumeLayout(false)
            Me.ResumeLayout(false)
            Me.PerformLayout

	End Sub

End Class
