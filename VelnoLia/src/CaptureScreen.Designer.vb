<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureScreen
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tb전화번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb메일 As System.Windows.Forms.TextBox
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents tb질문자 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lb화면캡처 As System.Windows.Forms.Button
    Friend WithEvents bt질문자 As System.Windows.Forms.Button
    Friend WithEvents cb분류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt분류 As System.Windows.Forms.Button
    Friend WithEvents bt질문 As System.Windows.Forms.Button
    Friend WithEvents lb질문업체 As System.Windows.Forms.Label
    Friend WithEvents bt전화번호 As System.Windows.Forms.Button
    Friend WithEvents bt휴대폰 As System.Windows.Forms.Button
    Friend WithEvents bt메일 As System.Windows.Forms.Button
    Friend WithEvents tb질문 As System.Windows.Forms.TextBox
    Friend WithEvents bt원격지원 As System.Windows.Forms.Button
    Friend WithEvents btPrtSC캡쳐 As System.Windows.Forms.Button
    Friend WithEvents bt화면캡쳐 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(796) Then
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CaptureScreen))
        Me.tb전화번호 = New System.Windows.Forms.TextBox
        Me.tb메일 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.tb질문자 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lb화면캡처 = New System.Windows.Forms.Button
        Me.bt질문자 = New System.Windows.Forms.Button
        Me.cb분류 = New System.Windows.Forms.ComboBox
        Me.bt분류 = New System.Windows.Forms.Button
        Me.bt질문 = New System.Windows.Forms.Button
        Me.lb질문업체 = New System.Windows.Forms.Label
        Me.bt전화번호 = New System.Windows.Forms.Button
        Me.bt휴대폰 = New System.Windows.Forms.Button
        Me.bt메일 = New System.Windows.Forms.Button
        Me.tb질문 = New System.Windows.Forms.TextBox
        Me.bt원격지원 = New System.Windows.Forms.Button
        Me.btPrtSC캡쳐 = New System.Windows.Forms.Button
        Me.bt화면캡쳐 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb전화번호
        '
        Me.tb전화번호.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tb전화번호.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb전화번호.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168830), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전화번호.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb전화번호.Location = New System.Drawing.Point(289, 63)
        Me.tb전화번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168844)
        Me.tb전화번호.Size = New System.Drawing.Size(121, 16)
        Me.tb전화번호.TabIndex = 2
        '
        'tb메일
        '
        Me.tb메일.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tb메일.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb메일.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168860), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb메일.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb메일.Location = New System.Drawing.Point(265, 130)
        Me.tb메일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168874)
        Me.tb메일.Size = New System.Drawing.Size(145, 16)
        Me.tb메일.TabIndex = 4
        '
        'tb휴대폰
        '
        Me.tb휴대폰.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tb휴대폰.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb휴대폰.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168886), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대폰.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb휴대폰.Location = New System.Drawing.Point(303, 93)
        Me.tb휴대폰.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168900)
        Me.tb휴대폰.Size = New System.Drawing.Size(110, 16)
        Me.tb휴대폰.TabIndex = 3
        '
        'tb질문자
        '
        Me.tb질문자.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tb질문자.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb질문자.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168914), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb질문자.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문자.Location = New System.Drawing.Point(80, 129)
        Me.tb질문자.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168928)
        Me.tb질문자.Size = New System.Drawing.Size(127, 16)
        Me.tb질문자.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lb화면캡처)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168942)
        Me.Panel1.Size = New System.Drawing.Size(432, 42)
        Me.Panel1.TabIndex = 191
        '
        'lb화면캡처
        '
        Me.lb화면캡처.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.lb화면캡처.FlatAppearance.BorderSize = 0
        Me.lb화면캡처.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.lb화면캡처.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.lb화면캡처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb화면캡처.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168958), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb화면캡처.ForeColor = System.Drawing.Color.White
        Me.lb화면캡처.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(168972)), System.Drawing.Image)
        Me.lb화면캡처.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lb화면캡처.Location = New System.Drawing.Point(12, 9)
        Me.lb화면캡처.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169000)
        Me.lb화면캡처.Size = New System.Drawing.Size(170, 23)
        Me.lb화면캡처.TabIndex = 43
        Me.lb화면캡처.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169016)
        '
        'bt질문자
        '
        Me.bt질문자.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt질문자.FlatAppearance.BorderSize = 0
        Me.bt질문자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt질문자.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169056), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt질문자.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt질문자.Location = New System.Drawing.Point(23, 122)
        Me.bt질문자.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169070)
        Me.bt질문자.Size = New System.Drawing.Size(53, 29)
        Me.bt질문자.TabIndex = 179
        Me.bt질문자.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169084)
        Me.bt질문자.UseVisualStyleBackColor = False
        '
        'cb분류
        '
        Me.cb분류.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.cb분류.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169096), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb분류.FormattingEnabled = True
        Me.cb분류.Items.AddRange(New Object() {ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169110), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169132), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169154), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169170), ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169192)})
        Me.cb분류.Location = New System.Drawing.Point(80, 92)
        Me.cb분류.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169208)
        Me.cb분류.Size = New System.Drawing.Size(127, 23)
        Me.cb분류.TabIndex = 188
        Me.cb분류.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169220)
        '
        'bt분류
        '
        Me.bt분류.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt분류.FlatAppearance.BorderSize = 0
        Me.bt분류.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt분류.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169242), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt분류.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt분류.Location = New System.Drawing.Point(23, 88)
        Me.bt분류.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169256)
        Me.bt분류.Size = New System.Drawing.Size(53, 29)
        Me.bt분류.TabIndex = 187
        Me.bt분류.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169268)
        Me.bt분류.UseVisualStyleBackColor = False
        '
        'bt질문
        '
        Me.bt질문.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt질문.FlatAppearance.BorderSize = 0
        Me.bt질문.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt질문.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169280), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt질문.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt질문.Location = New System.Drawing.Point(23, 55)
        Me.bt질문.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169294)
        Me.bt질문.Size = New System.Drawing.Size(53, 27)
        Me.bt질문.TabIndex = 178
        Me.bt질문.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169306)
        Me.bt질문.UseVisualStyleBackColor = False
        '
        'lb질문업체
        '
        Me.lb질문업체.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lb질문업체.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169318), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb질문업체.Location = New System.Drawing.Point(77, 55)
        Me.lb질문업체.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169332)
        Me.lb질문업체.Size = New System.Drawing.Size(130, 24)
        Me.lb질문업체.TabIndex = 180
        Me.lb질문업체.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169348)
        Me.lb질문업체.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt전화번호
        '
        Me.bt전화번호.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt전화번호.FlatAppearance.BorderSize = 0
        Me.bt전화번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt전화번호.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169360), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전화번호.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt전화번호.Location = New System.Drawing.Point(218, 55)
        Me.bt전화번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169374)
        Me.bt전화번호.Size = New System.Drawing.Size(68, 29)
        Me.bt전화번호.TabIndex = 185
        Me.bt전화번호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169390)
        Me.bt전화번호.UseVisualStyleBackColor = False
        '
        'bt휴대폰
        '
        Me.bt휴대폰.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt휴대폰.FlatAppearance.BorderSize = 0
        Me.bt휴대폰.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt휴대폰.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169404), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt휴대폰.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt휴대폰.Location = New System.Drawing.Point(218, 87)
        Me.bt휴대폰.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169418)
        Me.bt휴대폰.Size = New System.Drawing.Size(82, 30)
        Me.bt휴대폰.TabIndex = 182
        Me.bt휴대폰.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169432)
        Me.bt휴대폰.UseVisualStyleBackColor = False
        '
        'bt메일
        '
        Me.bt메일.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.bt메일.FlatAppearance.BorderSize = 0
        Me.bt메일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt메일.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169454), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt메일.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt메일.Location = New System.Drawing.Point(218, 121)
        Me.bt메일.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169468)
        Me.bt메일.Size = New System.Drawing.Size(46, 29)
        Me.bt메일.TabIndex = 181
        Me.bt메일.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169480)
        Me.bt메일.UseVisualStyleBackColor = False
        '
        'tb질문
        '
        Me.tb질문.AcceptsReturn = True
        Me.tb질문.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.tb질문.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb질문.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb질문.Location = New System.Drawing.Point(27, 178)
        Me.tb질문.Multiline = True
        Me.tb질문.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169490)
        Me.tb질문.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb질문.Size = New System.Drawing.Size(383, 52)
        Me.tb질문.TabIndex = 0
        '
        'bt원격지원
        '
        Me.bt원격지원.BackColor = System.Drawing.Color.Transparent
        Me.bt원격지원.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt원격지원.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt원격지원.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt원격지원.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt원격지원.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt원격지원.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169502), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt원격지원.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169516)), System.Drawing.Image)
        Me.bt원격지원.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt원격지원.Location = New System.Drawing.Point(10, 250)
        Me.bt원격지원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169544)
        Me.bt원격지원.Size = New System.Drawing.Size(85, 35)
        Me.bt원격지원.TabIndex = 190
        Me.bt원격지원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169560)
        Me.bt원격지원.UseVisualStyleBackColor = False
        '
        'btPrtSC캡쳐
        '
        Me.btPrtSC캡쳐.BackColor = System.Drawing.Color.Transparent
        Me.btPrtSC캡쳐.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btPrtSC캡쳐.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrtSC캡쳐.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btPrtSC캡쳐.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btPrtSC캡쳐.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btPrtSC캡쳐.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169574), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrtSC캡쳐.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169588)), System.Drawing.Image)
        Me.btPrtSC캡쳐.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrtSC캡쳐.Location = New System.Drawing.Point(101, 250)
        Me.btPrtSC캡쳐.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169622)
        Me.btPrtSC캡쳐.Size = New System.Drawing.Size(106, 35)
        Me.btPrtSC캡쳐.TabIndex = 189
        Me.btPrtSC캡쳐.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169644)
        Me.btPrtSC캡쳐.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrtSC캡쳐.UseVisualStyleBackColor = False
        Me.btPrtSC캡쳐.Visible = False
        '
        'bt화면캡쳐
        '
        Me.bt화면캡쳐.BackColor = System.Drawing.Color.White
        Me.bt화면캡쳐.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169664)), System.Drawing.Image)
        Me.bt화면캡쳐.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt화면캡쳐.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt화면캡쳐.FlatAppearance.BorderSize = 0
        Me.bt화면캡쳐.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.bt화면캡쳐.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.bt화면캡쳐.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt화면캡쳐.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169712), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt화면캡쳐.ForeColor = System.Drawing.Color.White
        Me.bt화면캡쳐.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt화면캡쳐.Location = New System.Drawing.Point(314, 250)
        Me.bt화면캡쳐.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169726)
        Me.bt화면캡쳐.Size = New System.Drawing.Size(107, 35)
        Me.bt화면캡쳐.TabIndex = 5
        Me.bt화면캡쳐.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169742)
        Me.bt화면캡쳐.UseVisualStyleBackColor = False
        '
        'CaptureScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169770)), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(432, 296)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt원격지원)
        Me.Controls.Add(Me.btPrtSC캡쳐)
        Me.Controls.Add(Me.bt화면캡쳐)
        Me.Controls.Add(Me.cb분류)
        Me.Controls.Add(Me.bt분류)
        Me.Controls.Add(Me.tb전화번호)
        Me.Controls.Add(Me.bt전화번호)
        Me.Controls.Add(Me.tb메일)
        Me.Controls.Add(Me.tb휴대폰)
        Me.Controls.Add(Me.bt휴대폰)
        Me.Controls.Add(Me.bt메일)
        Me.Controls.Add(Me.lb질문업체)
        Me.Controls.Add(Me.tb질문자)
        Me.Controls.Add(Me.bt질문자)
        Me.Controls.Add(Me.tb질문)
        Me.Controls.Add(Me.bt질문)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169816)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169840)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(169870)
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
        End If

    End Sub
End Class
