<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InGum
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InGum))
        Me.dt만기 = New System.Windows.Forms.DateTimePicker()
        Me.bt입출금취소 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.tb수수료 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.tb수수료율 = New System.Windows.Forms.TextBox()
        Me.bt입금대체거래처 = New System.Windows.Forms.Button()
        Me.tb입금대체거래처 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rd지급어음 = New System.Windows.Forms.RadioButton()
        Me.rd받을어음 = New System.Windows.Forms.RadioButton()
        Me.bt어음번호 = New System.Windows.Forms.Button()
        Me.tb어음번호 = New System.Windows.Forms.TextBox()
        Me.bt만기 = New System.Windows.Forms.Button()
        Me.tb입금비고 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tb입금금액 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.rd어음 = New System.Windows.Forms.RadioButton()
        Me.rd카드통장기타 = New System.Windows.Forms.RadioButton()
        Me.rd현금 = New System.Windows.Forms.RadioButton()
        Me.bt입출금입력 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck지점수금지급 = New System.Windows.Forms.CheckBox()
        Me.rd카드 = New System.Windows.Forms.RadioButton()
        Me.rd통장 = New System.Windows.Forms.RadioButton()
        Me.cb카드 = New System.Windows.Forms.ComboBox()
        Me.cb통장 = New System.Windows.Forms.ComboBox()
        Me.gb어음 = New System.Windows.Forms.GroupBox()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.ck최근선택항목기억 = New System.Windows.Forms.CheckBox()
        Me.bt입금표인쇄 = New System.Windows.Forms.Button()
        Me.ctm입금표인쇄 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.미리보기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.메일ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.팩스ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt현금영수증 = New System.Windows.Forms.Button()
        Me.ck카드대장연결 = New System.Windows.Forms.CheckBox()
        Me.tb승인번호 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt신용카드승인 = New System.Windows.Forms.Button()
        Me.bt현금영수증승인 = New System.Windows.Forms.Button()
        Me.cbKICC = New System.Windows.Forms.ComboBox()
        Me.lb신용카드단말기 = New System.Windows.Forms.Label()
        Me.bt미니영수증인쇄 = New System.Windows.Forms.Button()
        Me.ck수수료소수반올림 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.gb어음.SuspendLayout()
        Me.ctm입금표인쇄.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt만기
        '
        Me.dt만기.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt만기.Location = New System.Drawing.Point(68, 41)
        Me.dt만기.Name = "dt만기"
        Me.dt만기.Size = New System.Drawing.Size(120, 21)
        Me.dt만기.TabIndex = 72
        '
        'bt입출금취소
        '
        Me.bt입출금취소.AutoSize = True
        Me.bt입출금취소.BackColor = System.Drawing.Color.Transparent
        Me.bt입출금취소.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입출금취소.Image = CType(resources.GetObject("bt입출금취소.Image"), System.Drawing.Image)
        Me.bt입출금취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입출금취소.Location = New System.Drawing.Point(296, 154)
        Me.bt입출금취소.Name = "bt입출금취소"
        Me.bt입출금취소.Size = New System.Drawing.Size(136, 35)
        Me.bt입출금취소.TabIndex = 71
        Me.bt입출금취소.Text = ""
        Me.bt입출금취소.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.AutoSize = True
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.Location = New System.Drawing.Point(40, 455)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(64, 23)
        Me.Button10.TabIndex = 68
        Me.Button10.TabStop = False
        Me.Button10.Text = ""
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb수수료
        '
        Me.tb수수료.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb수수료.Location = New System.Drawing.Point(112, 455)
        Me.tb수수료.Name = "tb수수료"
        Me.tb수수료.Size = New System.Drawing.Size(120, 22)
        Me.tb수수료.TabIndex = 69
        Me.tb수수료.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button9
        '
        Me.Button9.AutoSize = True
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button9.Location = New System.Drawing.Point(40, 431)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(96, 23)
        Me.Button9.TabIndex = 66
        Me.Button9.TabStop = False
        Me.Button9.Text = ""
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb수수료율
        '
        Me.tb수수료율.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb수수료율.Location = New System.Drawing.Point(144, 431)
        Me.tb수수료율.Name = "tb수수료율"
        Me.tb수수료율.Size = New System.Drawing.Size(88, 22)
        Me.tb수수료율.TabIndex = 67
        Me.tb수수료율.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt입금대체거래처
        '
        Me.bt입금대체거래처.AutoSize = True
        Me.bt입금대체거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt입금대체거래처.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입금대체거래처.Location = New System.Drawing.Point(120, 284)
        Me.bt입금대체거래처.Name = "bt입금대체거래처"
        Me.bt입금대체거래처.Size = New System.Drawing.Size(112, 23)
        Me.bt입금대체거래처.TabIndex = 64
        Me.bt입금대체거래처.TabStop = False
        Me.bt입금대체거래처.Text = ""
        Me.bt입금대체거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt입금대체거래처.UseVisualStyleBackColor = False
        '
        'tb입금대체거래처
        '
        Me.tb입금대체거래처.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb입금대체거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb입금대체거래처.Location = New System.Drawing.Point(32, 316)
        Me.tb입금대체거래처.Name = "tb입금대체거래처"
        Me.tb입금대체거래처.Size = New System.Drawing.Size(200, 22)
        Me.tb입금대체거래처.TabIndex = 65
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd지급어음)
        Me.GroupBox2.Controls.Add(Me.rd받을어음)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 65)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(176, 37)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        '
        'rd지급어음
        '
        Me.rd지급어음.AutoSize = True
        Me.rd지급어음.Location = New System.Drawing.Point(88, 14)
        Me.rd지급어음.Name = "rd지급어음"
        Me.rd지급어음.Size = New System.Drawing.Size(71, 16)
        Me.rd지급어음.TabIndex = 1
        Me.rd지급어음.Text = ""
        Me.rd지급어음.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rd받을어음
        '
        Me.rd받을어음.AutoSize = True
        Me.rd받을어음.Location = New System.Drawing.Point(8, 14)
        Me.rd받을어음.Name = "rd받을어음"
        Me.rd받을어음.Size = New System.Drawing.Size(71, 16)
        Me.rd받을어음.TabIndex = 0
        Me.rd받을어음.Text = ""
        Me.rd받을어음.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt어음번호
        '
        Me.bt어음번호.AutoSize = True
        Me.bt어음번호.BackColor = System.Drawing.Color.Transparent
        Me.bt어음번호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt어음번호.Location = New System.Drawing.Point(12, 17)
        Me.bt어음번호.Name = "bt어음번호"
        Me.bt어음번호.Size = New System.Drawing.Size(48, 23)
        Me.bt어음번호.TabIndex = 59
        Me.bt어음번호.TabStop = False
        Me.bt어음번호.Text = ""
        Me.bt어음번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt어음번호.UseVisualStyleBackColor = False
        '
        'tb어음번호
        '
        Me.tb어음번호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb어음번호.Location = New System.Drawing.Point(68, 17)
        Me.tb어음번호.Name = "tb어음번호"
        Me.tb어음번호.Size = New System.Drawing.Size(120, 22)
        Me.tb어음번호.TabIndex = 60
        '
        'bt만기
        '
        Me.bt만기.AutoSize = True
        Me.bt만기.BackColor = System.Drawing.Color.Transparent
        Me.bt만기.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt만기.Location = New System.Drawing.Point(12, 41)
        Me.bt만기.Name = "bt만기"
        Me.bt만기.Size = New System.Drawing.Size(48, 23)
        Me.bt만기.TabIndex = 61
        Me.bt만기.TabStop = False
        Me.bt만기.Text = ""
        Me.bt만기.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt만기.UseVisualStyleBackColor = False
        '
        'tb입금비고
        '
        Me.tb입금비고.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb입금비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb입금비고.Location = New System.Drawing.Point(296, 43)
        Me.tb입금비고.Name = "tb입금비고"
        Me.tb입금비고.Size = New System.Drawing.Size(136, 22)
        Me.tb입금비고.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(240, 11)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 23)
        Me.Button2.TabIndex = 55
        Me.Button2.TabStop = False
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb입금금액
        '
        Me.tb입금금액.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb입금금액.Location = New System.Drawing.Point(296, 11)
        Me.tb입금금액.Name = "tb입금금액"
        Me.tb입금금액.Size = New System.Drawing.Size(136, 26)
        Me.tb입금금액.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.Location = New System.Drawing.Point(240, 43)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 23)
        Me.Button4.TabIndex = 57
        Me.Button4.TabStop = False
        Me.Button4.Text = ""
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rd어음
        '
        Me.rd어음.AutoSize = True
        Me.rd어음.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd어음.ForeColor = System.Drawing.Color.Blue
        Me.rd어음.Location = New System.Drawing.Point(16, 61)
        Me.rd어음.Name = "rd어음"
        Me.rd어음.Size = New System.Drawing.Size(49, 16)
        Me.rd어음.TabIndex = 54
        Me.rd어음.Text = ""
        '
        'rd카드통장기타
        '
        Me.rd카드통장기타.AutoSize = True
        Me.rd카드통장기타.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd카드통장기타.ForeColor = System.Drawing.Color.Black
        Me.rd카드통장기타.Location = New System.Drawing.Point(16, 284)
        Me.rd카드통장기타.Name = "rd카드통장기타"
        Me.rd카드통장기타.Size = New System.Drawing.Size(82, 16)
        Me.rd카드통장기타.TabIndex = 53
        Me.rd카드통장기타.Text = ""
        '
        'rd현금
        '
        Me.rd현금.AutoSize = True
        Me.rd현금.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd현금.ForeColor = System.Drawing.Color.Red
        Me.rd현금.Location = New System.Drawing.Point(16, 10)
        Me.rd현금.Name = "rd현금"
        Me.rd현금.Size = New System.Drawing.Size(49, 16)
        Me.rd현금.TabIndex = 52
        Me.rd현금.Text = ""
        '
        'bt입출금입력
        '
        Me.bt입출금입력.AutoSize = True
        Me.bt입출금입력.BackColor = System.Drawing.Color.Transparent
        Me.bt입출금입력.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입출금입력.Image = CType(resources.GetObject("bt입출금입력.Image"), System.Drawing.Image)
        Me.bt입출금입력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입출금입력.Location = New System.Drawing.Point(296, 77)
        Me.bt입출금입력.Name = "bt입출금입력"
        Me.bt입출금입력.Size = New System.Drawing.Size(136, 35)
        Me.bt입출금입력.TabIndex = 51
        Me.bt입출금입력.Text = ""
        Me.bt입출금입력.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ck지점수금지급
        '
        Me.ck지점수금지급.AutoSize = True
        Me.ck지점수금지급.ForeColor = System.Drawing.Color.Blue
        Me.ck지점수금지급.Location = New System.Drawing.Point(296, 419)
        Me.ck지점수금지급.Name = "ck지점수금지급"
        Me.ck지점수금지급.Size = New System.Drawing.Size(72, 16)
        Me.ck지점수금지급.TabIndex = 73
        Me.ck지점수금지급.Text = ""
        '
        'rd카드
        '
        Me.rd카드.AutoSize = True
        Me.rd카드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd카드.ForeColor = System.Drawing.Color.Green
        Me.rd카드.Location = New System.Drawing.Point(16, 374)
        Me.rd카드.Name = "rd카드"
        Me.rd카드.Size = New System.Drawing.Size(49, 16)
        Me.rd카드.TabIndex = 74
        Me.rd카드.Text = ""
        '
        'rd통장
        '
        Me.rd통장.AutoSize = True
        Me.rd통장.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd통장.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rd통장.Location = New System.Drawing.Point(16, 206)
        Me.rd통장.Name = "rd통장"
        Me.rd통장.Size = New System.Drawing.Size(49, 16)
        Me.rd통장.TabIndex = 75
        Me.rd통장.Text = ""
        '
        'cb카드
        '
        Me.cb카드.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb카드.Location = New System.Drawing.Point(100, 377)
        Me.cb카드.MaxDropDownItems = 20
        Me.cb카드.Name = "cb카드"
        Me.cb카드.Size = New System.Drawing.Size(132, 20)
        Me.cb카드.TabIndex = 76
        '
        'cb통장
        '
        Me.cb통장.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb통장.Location = New System.Drawing.Point(32, 230)
        Me.cb통장.MaxDropDownItems = 20
        Me.cb통장.Name = "cb통장"
        Me.cb통장.Size = New System.Drawing.Size(200, 20)
        Me.cb통장.TabIndex = 77
        '
        'gb어음
        '
        Me.gb어음.Controls.Add(Me.tb어음번호)
        Me.gb어음.Controls.Add(Me.dt만기)
        Me.gb어음.Controls.Add(Me.GroupBox2)
        Me.gb어음.Controls.Add(Me.bt만기)
        Me.gb어음.Controls.Add(Me.bt어음번호)
        Me.gb어음.Location = New System.Drawing.Point(32, 80)
        Me.gb어음.Name = "gb어음"
        Me.gb어음.Size = New System.Drawing.Size(200, 112)
        Me.gb어음.TabIndex = 78
        Me.gb어음.TabStop = False
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(240, 452)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 29)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = ""
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ck최근선택항목기억
        '
        Me.ck최근선택항목기억.AutoSize = True
        Me.ck최근선택항목기억.ForeColor = System.Drawing.Color.Black
        Me.ck최근선택항목기억.Location = New System.Drawing.Point(296, 441)
        Me.ck최근선택항목기억.Name = "ck최근선택항목기억"
        Me.ck최근선택항목기억.Size = New System.Drawing.Size(120, 16)
        Me.ck최근선택항목기억.TabIndex = 161
        Me.ck최근선택항목기억.Text = ""
        '
        'bt입금표인쇄
        '
        Me.bt입금표인쇄.AutoSize = True
        Me.bt입금표인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt입금표인쇄.ContextMenuStrip = Me.ctm입금표인쇄
        Me.bt입금표인쇄.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입금표인쇄.Image = CType(resources.GetObject("bt입금표인쇄.Image"), System.Drawing.Image)
        Me.bt입금표인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입금표인쇄.Location = New System.Drawing.Point(296, 115)
        Me.bt입금표인쇄.Name = "bt입금표인쇄"
        Me.bt입금표인쇄.Size = New System.Drawing.Size(136, 35)
        Me.bt입금표인쇄.TabIndex = 162
        Me.bt입금표인쇄.TabStop = False
        Me.bt입금표인쇄.Text = ""
        Me.bt입금표인쇄.UseVisualStyleBackColor = False
        '
        'ctm입금표인쇄
        '
        Me.ctm입금표인쇄.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.미리보기ToolStripMenuItem, Me.팩스ToolStripMenuItem, Me.메일ToolStripMenuItem})
        Me.ctm입금표인쇄.Name = "ctm입금표인쇄"
        Me.ctm입금표인쇄.Size = New System.Drawing.Size(153, 92)
        '
        '미리보기ToolStripMenuItem
        '
        Me.미리보기ToolStripMenuItem.Name = "미리보기ToolStripMenuItem"
        Me.미리보기ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.미리보기ToolStripMenuItem.Text = "미리보기"
        '
        '메일ToolStripMenuItem
        '
        Me.메일ToolStripMenuItem.Name = "메일ToolStripMenuItem"
        Me.메일ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.메일ToolStripMenuItem.Text = "메일"
        '
        '팩스ToolStripMenuItem
        '
        Me.팩스ToolStripMenuItem.Name = "팩스ToolStripMenuItem"
        Me.팩스ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.팩스ToolStripMenuItem.Text = "팩스"
        '
        'bt현금영수증
        '
        Me.bt현금영수증.AutoSize = True
        Me.bt현금영수증.BackColor = System.Drawing.Color.Transparent
        Me.bt현금영수증.Location = New System.Drawing.Point(112, 10)
        Me.bt현금영수증.Name = "bt현금영수증"
        Me.bt현금영수증.Size = New System.Drawing.Size(120, 29)
        Me.bt현금영수증.TabIndex = 174
        Me.bt현금영수증.TabStop = False
        Me.bt현금영수증.Text = ""
        Me.bt현금영수증.UseVisualStyleBackColor = False
        '
        'ck카드대장연결
        '
        Me.ck카드대장연결.AutoSize = True
        Me.ck카드대장연결.ForeColor = System.Drawing.Color.Black
        Me.ck카드대장연결.Location = New System.Drawing.Point(296, 462)
        Me.ck카드대장연결.Name = "ck카드대장연결"
        Me.ck카드대장연결.Size = New System.Drawing.Size(96, 16)
        Me.ck카드대장연결.TabIndex = 175
        Me.ck카드대장연결.Text = ""
        '
        'tb승인번호
        '
        Me.tb승인번호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb승인번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb승인번호.Location = New System.Drawing.Point(100, 403)
        Me.tb승인번호.Name = "tb승인번호"
        Me.tb승인번호.ReadOnly = True
        Me.tb승인번호.Size = New System.Drawing.Size(132, 22)
        Me.tb승인번호.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 408)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = ""
        '
        'bt신용카드승인
        '
        Me.bt신용카드승인.AutoSize = True
        Me.bt신용카드승인.BackColor = System.Drawing.Color.RoyalBlue
        Me.bt신용카드승인.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt신용카드승인.ForeColor = System.Drawing.Color.White
        Me.bt신용카드승인.Location = New System.Drawing.Point(296, 201)
        Me.bt신용카드승인.Name = "bt신용카드승인"
        Me.bt신용카드승인.Size = New System.Drawing.Size(136, 54)
        Me.bt신용카드승인.TabIndex = 178
        Me.bt신용카드승인.TabStop = False
        Me.bt신용카드승인.Text = ""
        Me.bt신용카드승인.UseVisualStyleBackColor = False
        '
        'bt현금영수증승인
        '
        Me.bt현금영수증승인.AutoSize = True
        Me.bt현금영수증승인.BackColor = System.Drawing.Color.SeaGreen
        Me.bt현금영수증승인.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt현금영수증승인.ForeColor = System.Drawing.Color.White
        Me.bt현금영수증승인.Location = New System.Drawing.Point(296, 262)
        Me.bt현금영수증승인.Name = "bt현금영수증승인"
        Me.bt현금영수증승인.Size = New System.Drawing.Size(136, 54)
        Me.bt현금영수증승인.TabIndex = 179
        Me.bt현금영수증승인.TabStop = False
        Me.bt현금영수증승인.Text = ""
        Me.bt현금영수증승인.UseVisualStyleBackColor = False
        '
        'cbKICC
        '
        Me.cbKICC.BackColor = System.Drawing.SystemColors.Window
        Me.cbKICC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKICC.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cbKICC.Location = New System.Drawing.Point(296, 389)
        Me.cbKICC.MaxDropDownItems = 20
        Me.cbKICC.Name = "cbKICC"
        Me.cbKICC.Size = New System.Drawing.Size(136, 20)
        Me.cbKICC.TabIndex = 180
        '
        'lb신용카드단말기
        '
        Me.lb신용카드단말기.AutoSize = True
        Me.lb신용카드단말기.Location = New System.Drawing.Point(337, 374)
        Me.lb신용카드단말기.Name = "lb신용카드단말기"
        Me.lb신용카드단말기.Size = New System.Drawing.Size(93, 12)
        Me.lb신용카드단말기.TabIndex = 181
        Me.lb신용카드단말기.Text = ""
        Me.lb신용카드단말기.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bt미니영수증인쇄
        '
        Me.bt미니영수증인쇄.AutoSize = True
        Me.bt미니영수증인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt미니영수증인쇄.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt미니영수증인쇄.Image = CType(resources.GetObject("bt미니영수증인쇄.Image"), System.Drawing.Image)
        Me.bt미니영수증인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt미니영수증인쇄.Location = New System.Drawing.Point(296, 325)
        Me.bt미니영수증인쇄.Name = "bt미니영수증인쇄"
        Me.bt미니영수증인쇄.Size = New System.Drawing.Size(136, 35)
        Me.bt미니영수증인쇄.TabIndex = 182
        Me.bt미니영수증인쇄.TabStop = False
        Me.bt미니영수증인쇄.Text = ""
        Me.bt미니영수증인쇄.UseVisualStyleBackColor = False
        '
        'ck수수료소수반올림
        '
        Me.ck수수료소수반올림.AutoSize = True
        Me.ck수수료소수반올림.ForeColor = System.Drawing.Color.Black
        Me.ck수수료소수반올림.Location = New System.Drawing.Point(296, 484)
        Me.ck수수료소수반올림.Name = "ck수수료소수반올림"
        Me.ck수수료소수반올림.Size = New System.Drawing.Size(120, 16)
        Me.ck수수료소수반올림.TabIndex = 183
        Me.ck수수료소수반올림.Text = ""
        '
        'InGum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(442, 511)
        Me.Controls.Add(Me.ck수수료소수반올림)
        Me.Controls.Add(Me.bt미니영수증인쇄)
        Me.Controls.Add(Me.lb신용카드단말기)
        Me.Controls.Add(Me.cbKICC)
        Me.Controls.Add(Me.bt현금영수증승인)
        Me.Controls.Add(Me.bt신용카드승인)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb승인번호)
        Me.Controls.Add(Me.ck카드대장연결)
        Me.Controls.Add(Me.bt현금영수증)
        Me.Controls.Add(Me.bt입금표인쇄)
        Me.Controls.Add(Me.ck최근선택항목기억)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.gb어음)
        Me.Controls.Add(Me.cb통장)
        Me.Controls.Add(Me.cb카드)
        Me.Controls.Add(Me.rd통장)
        Me.Controls.Add(Me.rd카드)
        Me.Controls.Add(Me.ck지점수금지급)
        Me.Controls.Add(Me.bt입출금취소)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.tb수수료)
        Me.Controls.Add(Me.tb수수료율)
        Me.Controls.Add(Me.tb입금대체거래처)
        Me.Controls.Add(Me.tb입금비고)
        Me.Controls.Add(Me.tb입금금액)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.bt입금대체거래처)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.rd카드통장기타)
        Me.Controls.Add(Me.rd현금)
        Me.Controls.Add(Me.bt입출금입력)
        Me.Controls.Add(Me.rd어음)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "InGum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = ""
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb어음.ResumeLayout(False)
        Me.gb어음.PerformLayout()
        Me.ctm입금표인쇄.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents tb수수료 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents tb수수료율 As System.Windows.Forms.TextBox
    Friend WithEvents bt입금대체거래처 As System.Windows.Forms.Button
    Friend WithEvents tb입금대체거래처 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd지급어음 As System.Windows.Forms.RadioButton
    Friend WithEvents rd받을어음 As System.Windows.Forms.RadioButton
    Friend WithEvents tb어음번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt만기 As System.Windows.Forms.Button
    Friend WithEvents tb입금비고 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tb입금금액 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents rd어음 As System.Windows.Forms.RadioButton
    Friend WithEvents rd카드통장기타 As System.Windows.Forms.RadioButton
    Friend WithEvents rd현금 As System.Windows.Forms.RadioButton
    Friend WithEvents bt입출금입력 As System.Windows.Forms.Button
    Friend WithEvents bt입출금취소 As System.Windows.Forms.Button
    Friend WithEvents bt어음번호 As System.Windows.Forms.Button
    Friend WithEvents dt만기 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck지점수금지급 As System.Windows.Forms.CheckBox
    Friend WithEvents rd카드 As System.Windows.Forms.RadioButton
    Friend WithEvents rd통장 As System.Windows.Forms.RadioButton
    Friend WithEvents cb카드 As System.Windows.Forms.ComboBox
    Friend WithEvents cb통장 As System.Windows.Forms.ComboBox
    Friend WithEvents gb어음 As System.Windows.Forms.GroupBox
    Friend WithEvents ck최근선택항목기억 As System.Windows.Forms.CheckBox
    Friend WithEvents bt입금표인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt현금영수증 As System.Windows.Forms.Button
    Friend WithEvents ck카드대장연결 As System.Windows.Forms.CheckBox
    Friend WithEvents tb승인번호 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt신용카드승인 As System.Windows.Forms.Button
    Friend WithEvents bt현금영수증승인 As System.Windows.Forms.Button
    Friend WithEvents cbKICC As System.Windows.Forms.ComboBox
    Friend WithEvents lb신용카드단말기 As System.Windows.Forms.Label
    Friend WithEvents bt미니영수증인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck수수료소수반올림 As System.Windows.Forms.CheckBox
    Friend WithEvents ctm입금표인쇄 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 미리보기ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 메일ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 팩스ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
End Class
