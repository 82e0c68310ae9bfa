<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SEL_CUST
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt선택완료 = New System.Windows.Forms.Button()
        Me.gb추가조건 = New System.Windows.Forms.GroupBox()
        Me.dtVAT2 = New System.Windows.Forms.DateTimePicker()
        Me.rdVAT강제발행처 = New System.Windows.Forms.RadioButton()
        Me.rd미지급금있는곳 = New System.Windows.Forms.RadioButton()
        Me.rd미수잔액있는곳 = New System.Windows.Forms.RadioButton()
        Me.rd전체거래처 = New System.Windows.Forms.RadioButton()
        Me.dtVAT1 = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbKINDST = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbKINDEN = New System.Windows.Forms.TextBox()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.bt개별거래처 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.bt다시 = New System.Windows.Forms.Button()
        Me.bt제외 = New System.Windows.Forms.Button()
        Me.gb출력범위 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox()
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox()
        Me.lb전체출력 = New System.Windows.Forms.Label()
        Me.bt검색2 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dt미수기준일 = New System.Windows.Forms.DateTimePicker()
        Me.gb추가조건.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(672, 88)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(144, 48)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt선택완료
        '
        Me.bt선택완료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택완료.BackColor = System.Drawing.Color.Transparent
        Me.bt선택완료.Location = New System.Drawing.Point(672, 32)
        Me.bt선택완료.Name = "bt선택완료"
        Me.bt선택완료.Size = New System.Drawing.Size(144, 48)
        Me.bt선택완료.TabIndex = 2
        Me.bt선택완료.Text = ""
        Me.bt선택완료.UseVisualStyleBackColor = False
        '
        'gb추가조건
        '
        Me.gb추가조건.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb추가조건.BackColor = System.Drawing.Color.Transparent
        Me.gb추가조건.Controls.Add(Me.dt미수기준일)
        Me.gb추가조건.Controls.Add(Me.GroupBox6)
        Me.gb추가조건.Controls.Add(Me.GroupBox7)
        Me.gb추가조건.Controls.Add(Me.dtVAT2)
        Me.gb추가조건.Controls.Add(Me.rdVAT강제발행처)
        Me.gb추가조건.Controls.Add(Me.rd미지급금있는곳)
        Me.gb추가조건.Controls.Add(Me.rd미수잔액있는곳)
        Me.gb추가조건.Controls.Add(Me.rd전체거래처)
        Me.gb추가조건.Controls.Add(Me.dtVAT1)
        Me.gb추가조건.Controls.Add(Me.Label3)
        Me.gb추가조건.Location = New System.Drawing.Point(672, 224)
        Me.gb추가조건.Name = "gb추가조건"
        Me.gb추가조건.Size = New System.Drawing.Size(144, 215)
        Me.gb추가조건.TabIndex = 28
        Me.gb추가조건.TabStop = False
        Me.gb추가조건.Text = ""
        '
        'dtVAT2
        '
        Me.dtVAT2.CustomFormat = ""
        Me.dtVAT2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVAT2.Location = New System.Drawing.Point(32, 185)
        Me.dtVAT2.Name = "dtVAT2"
        Me.dtVAT2.Size = New System.Drawing.Size(104, 21)
        Me.dtVAT2.TabIndex = 30
        '
        'rdVAT강제발행처
        '
        Me.rdVAT강제발행처.Location = New System.Drawing.Point(16, 137)
        Me.rdVAT강제발행처.Name = "rdVAT강제발행처"
        Me.rdVAT강제발행처.Size = New System.Drawing.Size(120, 24)
        Me.rdVAT강제발행처.TabIndex = 3
        Me.rdVAT강제발행처.Text = ""
        '
        'rd미지급금있는곳
        '
        Me.rd미지급금있는곳.Location = New System.Drawing.Point(16, 71)
        Me.rd미지급금있는곳.Name = "rd미지급금있는곳"
        Me.rd미지급금있는곳.Size = New System.Drawing.Size(120, 24)
        Me.rd미지급금있는곳.TabIndex = 2
        Me.rd미지급금있는곳.Text = ""
        '
        'rd미수잔액있는곳
        '
        Me.rd미수잔액있는곳.Location = New System.Drawing.Point(16, 47)
        Me.rd미수잔액있는곳.Name = "rd미수잔액있는곳"
        Me.rd미수잔액있는곳.Size = New System.Drawing.Size(120, 24)
        Me.rd미수잔액있는곳.TabIndex = 1
        Me.rd미수잔액있는곳.Text = ""
        '
        'rd전체거래처
        '
        Me.rd전체거래처.Location = New System.Drawing.Point(16, 16)
        Me.rd전체거래처.Name = "rd전체거래처"
        Me.rd전체거래처.Size = New System.Drawing.Size(104, 24)
        Me.rd전체거래처.TabIndex = 0
        Me.rd전체거래처.Text = ""
        '
        'dtVAT1
        '
        Me.dtVAT1.CustomFormat = ""
        Me.dtVAT1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtVAT1.Location = New System.Drawing.Point(32, 161)
        Me.dtVAT1.Name = "dtVAT1"
        Me.dtVAT1.Size = New System.Drawing.Size(104, 21)
        Me.dtVAT1.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.Location = New System.Drawing.Point(264, 32)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(400, 456)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 29
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 12)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = ""
        '
        'tbKINDST
        '
        Me.tbKINDST.Location = New System.Drawing.Point(16, 224)
        Me.tbKINDST.Name = "tbKINDST"
        Me.tbKINDST.Size = New System.Drawing.Size(40, 21)
        Me.tbKINDST.TabIndex = 31
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(64, 224)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbKINDEN
        '
        Me.tbKINDEN.Location = New System.Drawing.Point(80, 224)
        Me.tbKINDEN.Name = "tbKINDEN"
        Me.tbKINDEN.Size = New System.Drawing.Size(40, 21)
        Me.tbKINDEN.TabIndex = 34
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Location = New System.Drawing.Point(136, 176)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(120, 48)
        Me.bt검색.TabIndex = 1
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'bt개별거래처
        '
        Me.bt개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt개별거래처.Location = New System.Drawing.Point(16, 352)
        Me.bt개별거래처.Name = "bt개별거래처"
        Me.bt개별거래처.Size = New System.Drawing.Size(152, 32)
        Me.bt개별거래처.TabIndex = 36
        Me.bt개별거래처.Text = ""
        Me.bt개별거래처.UseVisualStyleBackColor = False
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(16, 392)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(152, 21)
        Me.tb거래처.TabIndex = 37
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(264, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 24)
        Me.CheckBox1.TabIndex = 39
        Me.CheckBox1.Text = ""
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'bt다시
        '
        Me.bt다시.BackColor = System.Drawing.Color.Transparent
        Me.bt다시.Location = New System.Drawing.Point(136, 248)
        Me.bt다시.Name = "bt다시"
        Me.bt다시.Size = New System.Drawing.Size(120, 48)
        Me.bt다시.TabIndex = 42
        Me.bt다시.Text = ""
        Me.bt다시.UseVisualStyleBackColor = False
        '
        'bt제외
        '
        Me.bt제외.BackColor = System.Drawing.Color.Transparent
        Me.bt제외.Location = New System.Drawing.Point(136, 296)
        Me.bt제외.Name = "bt제외"
        Me.bt제외.Size = New System.Drawing.Size(120, 48)
        Me.bt제외.TabIndex = 43
        Me.bt제외.Text = ""
        Me.bt제외.UseVisualStyleBackColor = False
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.Label1)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.Label5)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 16)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(80, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        Me.tb거래처끝범위.Text = ""
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        Me.tb거래처시작범위.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = ""
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt검색2
        '
        Me.bt검색2.BackColor = System.Drawing.Color.Transparent
        Me.bt검색2.Location = New System.Drawing.Point(672, 448)
        Me.bt검색2.Name = "bt검색2"
        Me.bt검색2.Size = New System.Drawing.Size(75, 40)
        Me.bt검색2.TabIndex = 104
        Me.bt검색2.Text = ""
        Me.bt검색2.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GroupBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 35)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(125, 8)
        Me.GroupBox6.TabIndex = 85
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(11, 124)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(125, 8)
        Me.GroupBox7.TabIndex = 83
        Me.GroupBox7.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(125, 8)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, -16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(136, 16)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        '
        'dt미수기준일
        '
        Me.dt미수기준일.CustomFormat = ""
        Me.dt미수기준일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt미수기준일.Location = New System.Drawing.Point(32, 99)
        Me.dt미수기준일.Name = "dt미수기준일"
        Me.dt미수기준일.Size = New System.Drawing.Size(104, 21)
        Me.dt미수기준일.TabIndex = 86
        '
        'SEL_CUST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(826, 496)
        Me.Controls.Add(Me.bt검색2)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.bt제외)
        Me.Controls.Add(Me.bt다시)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.tbKINDEN)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbKINDST)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.bt개별거래처)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.gb추가조건)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt선택완료)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(768, 448)
        Me.Name = "SEL_CUST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb추가조건.ResumeLayout(False)
        Me.gb추가조건.PerformLayout()
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

	Friend WithEvents bt취소 As System.Windows.Forms.Button
	Friend WithEvents bt선택완료 As System.Windows.Forms.Button
	Friend WithEvents gb추가조건 As System.Windows.Forms.GroupBox
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
	Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Friend WithEvents rd전체거래처 As System.Windows.Forms.RadioButton
	Friend WithEvents rd미수잔액있는곳 As System.Windows.Forms.RadioButton
	Friend WithEvents rd미지급금있는곳 As System.Windows.Forms.RadioButton
	Friend WithEvents rdVAT강제발행처 As System.Windows.Forms.RadioButton
	Friend WithEvents dtVAT1 As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtVAT2 As System.Windows.Forms.DateTimePicker
	Friend WithEvents bt검색 As System.Windows.Forms.Button
	Friend WithEvents bt개별거래처 As System.Windows.Forms.Button
	Friend WithEvents tbKINDST As System.Windows.Forms.TextBox
	Friend WithEvents tbKINDEN As System.Windows.Forms.TextBox
	Friend WithEvents bt다시 As System.Windows.Forms.Button
    Friend WithEvents bt제외 As System.Windows.Forms.Button
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt검색2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents dt미수기준일 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
End Class
