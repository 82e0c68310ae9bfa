<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DeskDealer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt전자충전 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb기존 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lb합계 = New System.Windows.Forms.Label
        Me.tb기존 = New System.Windows.Forms.TextBox
        Me.tb합계 = New System.Windows.Forms.TextBox
        Me.tb충전 = New System.Windows.Forms.TextBox
        Me.bt150 = New System.Windows.Forms.Button
        Me.bt300 = New System.Windows.Forms.Button
        Me.bt650 = New System.Windows.Forms.Button
        Me.bt215 = New System.Windows.Forms.Button
        Me.bt385 = New System.Windows.Forms.Button
        Me.bt830 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.up배수 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.gb전자충전 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lb충전후잔여건수 = New System.Windows.Forms.Label
        Me.lb상호 = New System.Windows.Forms.Label
        Me.lb사업번호 = New System.Windows.Forms.Label
        Me.lb전화 = New System.Windows.Forms.Label
        Me.lb현재잔여건수 = New System.Windows.Forms.Label
        Me.lb만기일특수업종 = New System.Windows.Forms.Label
        Me.lb특수업종금액 = New System.Windows.Forms.Label
        Me.lb전자충전금액 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt1년연장특수업종 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cb특수업종 = New System.Windows.Forms.ComboBox
        Me.bt특수업종신규가입 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.bt1년연장클라우드 = New System.Windows.Forms.Button
        Me.lb클라우드금액 = New System.Windows.Forms.Label
        Me.lb만기일클라우드 = New System.Windows.Forms.Label
        Me.lb클라우드DB정보 = New System.Windows.Forms.Label
        CType(Me.up배수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb전자충전.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt전자충전
        '
        Me.bt전자충전.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633182), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자충전.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt전자충전.Location = New System.Drawing.Point(413, 258)
        Me.bt전자충전.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633190)
        Me.bt전자충전.Size = New System.Drawing.Size(88, 36)
        Me.bt전자충전.TabIndex = 1
        Me.bt전자충전.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633206)
        Me.bt전자충전.UseCompatibleTextRendering = True
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lb기존
        '
        Me.lb기존.AutoSize = True
        Me.lb기존.Location = New System.Drawing.Point(362, 68)
        Me.lb기존.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633218)
        Me.lb기존.Size = New System.Drawing.Size(29, 12)
        Me.lb기존.TabIndex = 39
        Me.lb기존.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633230)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 30)
        Me.Label1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633238)
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633254)
        '
        'lb합계
        '
        Me.lb합계.AutoSize = True
        Me.lb합계.Location = New System.Drawing.Point(362, 89)
        Me.lb합계.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633262)
        Me.lb합계.Size = New System.Drawing.Size(29, 12)
        Me.lb합계.TabIndex = 41
        Me.lb합계.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633274)
        '
        'tb기존
        '
        Me.tb기존.Location = New System.Drawing.Point(394, 61)
        Me.tb기존.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633282)
        Me.tb기존.ReadOnly = True
        Me.tb기존.Size = New System.Drawing.Size(73, 21)
        Me.tb기존.TabIndex = 42
        Me.tb기존.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb합계
        '
        Me.tb합계.Location = New System.Drawing.Point(394, 86)
        Me.tb합계.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633294)
        Me.tb합계.ReadOnly = True
        Me.tb합계.Size = New System.Drawing.Size(73, 21)
        Me.tb합계.TabIndex = 43
        Me.tb합계.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb충전
        '
        Me.tb충전.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633306), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb충전.Location = New System.Drawing.Point(44, 23)
        Me.tb충전.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633314)
        Me.tb충전.Size = New System.Drawing.Size(73, 26)
        Me.tb충전.TabIndex = 0
        '
        'bt150
        '
        Me.bt150.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633326), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt150.Location = New System.Drawing.Point(44, 65)
        Me.bt150.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633334)
        Me.bt150.Size = New System.Drawing.Size(73, 36)
        Me.bt150.TabIndex = 45
        Me.bt150.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633348)
        Me.bt150.UseCompatibleTextRendering = True
        '
        'bt300
        '
        Me.bt300.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633358), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt300.Location = New System.Drawing.Point(158, 65)
        Me.bt300.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633366)
        Me.bt300.Size = New System.Drawing.Size(73, 36)
        Me.bt300.TabIndex = 46
        Me.bt300.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633380)
        Me.bt300.UseCompatibleTextRendering = True
        '
        'bt650
        '
        Me.bt650.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633390), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt650.Location = New System.Drawing.Point(275, 65)
        Me.bt650.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633398)
        Me.bt650.Size = New System.Drawing.Size(73, 36)
        Me.bt650.TabIndex = 47
        Me.bt650.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633412)
        Me.bt650.UseCompatibleTextRendering = True
        '
        'bt215
        '
        Me.bt215.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633422), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt215.Location = New System.Drawing.Point(44, 114)
        Me.bt215.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633430)
        Me.bt215.Size = New System.Drawing.Size(73, 36)
        Me.bt215.TabIndex = 48
        Me.bt215.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633444)
        Me.bt215.UseCompatibleTextRendering = True
        '
        'bt385
        '
        Me.bt385.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633454), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt385.Location = New System.Drawing.Point(158, 114)
        Me.bt385.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633462)
        Me.bt385.Size = New System.Drawing.Size(73, 36)
        Me.bt385.TabIndex = 49
        Me.bt385.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633476)
        Me.bt385.UseCompatibleTextRendering = True
        '
        'bt830
        '
        Me.bt830.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633486), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt830.Location = New System.Drawing.Point(275, 114)
        Me.bt830.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633494)
        Me.bt830.Size = New System.Drawing.Size(73, 36)
        Me.bt830.TabIndex = 50
        Me.bt830.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633508)
        Me.bt830.UseCompatibleTextRendering = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 130)
        Me.Label2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633518)
        Me.Label2.Size = New System.Drawing.Size(24, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633534)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633544)
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633560)
        '
        'up배수
        '
        Me.up배수.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633568), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up배수.Location = New System.Drawing.Point(364, 120)
        Me.up배수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up배수.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633578)
        Me.up배수.Size = New System.Drawing.Size(40, 25)
        Me.up배수.TabIndex = 59
        Me.up배수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(410, 126)
        Me.Label4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633590)
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633606)
        '
        'tb비고
        '
        Me.tb비고.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633614), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.Location = New System.Drawing.Point(52, 483)
        Me.tb비고.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633622)
        Me.tb비고.Size = New System.Drawing.Size(449, 26)
        Me.tb비고.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 490)
        Me.Label5.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633634)
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633650)
        '
        'gb전자충전
        '
        Me.gb전자충전.Controls.Add(Me.Label6)
        Me.gb전자충전.Controls.Add(Me.lb충전후잔여건수)
        Me.gb전자충전.Controls.Add(Me.bt300)
        Me.gb전자충전.Controls.Add(Me.lb기존)
        Me.gb전자충전.Controls.Add(Me.Label1)
        Me.gb전자충전.Controls.Add(Me.Label4)
        Me.gb전자충전.Controls.Add(Me.lb합계)
        Me.gb전자충전.Controls.Add(Me.up배수)
        Me.gb전자충전.Controls.Add(Me.tb기존)
        Me.gb전자충전.Controls.Add(Me.Label3)
        Me.gb전자충전.Controls.Add(Me.tb합계)
        Me.gb전자충전.Controls.Add(Me.Label2)
        Me.gb전자충전.Controls.Add(Me.tb충전)
        Me.gb전자충전.Controls.Add(Me.bt830)
        Me.gb전자충전.Controls.Add(Me.bt150)
        Me.gb전자충전.Controls.Add(Me.bt385)
        Me.gb전자충전.Controls.Add(Me.bt650)
        Me.gb전자충전.Controls.Add(Me.bt215)
        Me.gb전자충전.Location = New System.Drawing.Point(19, 301)
        Me.gb전자충전.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633658)
        Me.gb전자충전.Size = New System.Drawing.Size(482, 167)
        Me.gb전자충전.TabIndex = 63
        Me.gb전자충전.TabStop = False
        Me.gb전자충전.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633674)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(156, 28)
        Me.Label6.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633694)
        Me.Label6.Size = New System.Drawing.Size(93, 12)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633710)
        '
        'lb충전후잔여건수
        '
        Me.lb충전후잔여건수.AutoSize = True
        Me.lb충전후잔여건수.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633730), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb충전후잔여건수.ForeColor = System.Drawing.Color.Blue
        Me.lb충전후잔여건수.Location = New System.Drawing.Point(272, 26)
        Me.lb충전후잔여건수.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633740)
        Me.lb충전후잔여건수.Size = New System.Drawing.Size(127, 16)
        Me.lb충전후잔여건수.TabIndex = 75
        Me.lb충전후잔여건수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633762)
        '
        'lb상호
        '
        Me.lb상호.AutoSize = True
        Me.lb상호.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633780), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb상호.Location = New System.Drawing.Point(13, 15)
        Me.lb상호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633790)
        Me.lb상호.Size = New System.Drawing.Size(41, 15)
        Me.lb상호.TabIndex = 64
        Me.lb상호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633802)
        '
        'lb사업번호
        '
        Me.lb사업번호.AutoSize = True
        Me.lb사업번호.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633810), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사업번호.Location = New System.Drawing.Point(13, 42)
        Me.lb사업번호.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633820)
        Me.lb사업번호.Size = New System.Drawing.Size(75, 15)
        Me.lb사업번호.TabIndex = 65
        Me.lb사업번호.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633836)
        '
        'lb전화
        '
        Me.lb전화.AutoSize = True
        Me.lb전화.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633848), 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전화.Location = New System.Drawing.Point(177, 42)
        Me.lb전화.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633858)
        Me.lb전화.Size = New System.Drawing.Size(41, 15)
        Me.lb전화.TabIndex = 66
        Me.lb전화.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633870)
        '
        'lb현재잔여건수
        '
        Me.lb현재잔여건수.AutoSize = True
        Me.lb현재잔여건수.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633878), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb현재잔여건수.ForeColor = System.Drawing.Color.Green
        Me.lb현재잔여건수.Location = New System.Drawing.Point(105, 269)
        Me.lb현재잔여건수.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633888)
        Me.lb현재잔여건수.Size = New System.Drawing.Size(110, 16)
        Me.lb현재잔여건수.TabIndex = 67
        Me.lb현재잔여건수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633908)
        '
        'lb만기일특수업종
        '
        Me.lb만기일특수업종.AutoSize = True
        Me.lb만기일특수업종.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633924), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb만기일특수업종.Location = New System.Drawing.Point(93, 131)
        Me.lb만기일특수업종.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633934)
        Me.lb만기일특수업종.Size = New System.Drawing.Size(59, 16)
        Me.lb만기일특수업종.TabIndex = 69
        Me.lb만기일특수업종.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633956)
        '
        'lb특수업종금액
        '
        Me.lb특수업종금액.AutoSize = True
        Me.lb특수업종금액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633966), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb특수업종금액.Location = New System.Drawing.Point(291, 131)
        Me.lb특수업종금액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633976)
        Me.lb특수업종금액.Size = New System.Drawing.Size(76, 16)
        Me.lb특수업종금액.TabIndex = 70
        Me.lb특수업종금액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(633996)
        '
        'lb전자충전금액
        '
        Me.lb전자충전금액.AutoSize = True
        Me.lb전자충전금액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634008), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전자충전금액.Location = New System.Drawing.Point(291, 269)
        Me.lb전자충전금액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634018)
        Me.lb전자충전금액.Size = New System.Drawing.Size(110, 16)
        Me.lb전자충전금액.TabIndex = 71
        Me.lb전자충전금액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634038)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 72)
        Me.GroupBox1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634054)
        Me.GroupBox1.Size = New System.Drawing.Size(517, 3)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(0, 55)
        Me.GroupBox2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634076)
        Me.GroupBox2.Size = New System.Drawing.Size(527, 10)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634098)
        '
        'bt1년연장특수업종
        '
        Me.bt1년연장특수업종.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634108), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1년연장특수업종.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt1년연장특수업종.Location = New System.Drawing.Point(313, 86)
        Me.bt1년연장특수업종.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634116)
        Me.bt1년연장특수업종.Size = New System.Drawing.Size(88, 36)
        Me.bt1년연장특수업종.TabIndex = 61
        Me.bt1년연장특수업종.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634140)
        Me.bt1년연장특수업종.UseCompatibleTextRendering = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 134)
        Me.Label8.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634152)
        Me.Label8.Size = New System.Drawing.Size(69, 12)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634168)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 271)
        Me.Label9.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634184)
        Me.Label9.Size = New System.Drawing.Size(81, 12)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634200)
        '
        'cb특수업종
        '
        Me.cb특수업종.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb특수업종.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634218), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb특수업종.Location = New System.Drawing.Point(18, 93)
        Me.cb특수업종.MaxDropDownItems = 100
        Me.cb특수업종.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634228)
        Me.cb특수업종.Size = New System.Drawing.Size(271, 21)
        Me.cb특수업종.TabIndex = 119
        '
        'bt특수업종신규가입
        '
        Me.bt특수업종신규가입.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634244), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt특수업종신규가입.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt특수업종신규가입.Location = New System.Drawing.Point(413, 86)
        Me.bt특수업종신규가입.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634252)
        Me.bt특수업종신규가입.Size = New System.Drawing.Size(88, 36)
        Me.bt특수업종신규가입.TabIndex = 120
        Me.bt특수업종신규가입.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634276)
        Me.bt특수업종신규가입.UseCompatibleTextRendering = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(256, 134)
        Me.Label7.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634288)
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 121
        Me.Label7.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634304)
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 161)
        Me.GroupBox3.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634312)
        Me.GroupBox3.Size = New System.Drawing.Size(517, 3)
        Me.GroupBox3.TabIndex = 122
        Me.GroupBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(256, 271)
        Me.Label10.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634334)
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 123
        Me.Label10.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634352)
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(1, 246)
        Me.GroupBox4.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634360)
        Me.GroupBox4.Size = New System.Drawing.Size(517, 3)
        Me.GroupBox4.TabIndex = 129
        Me.GroupBox4.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(256, 219)
        Me.Label11.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634382)
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 128
        Me.Label11.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634400)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(23, 219)
        Me.Label12.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634408)
        Me.Label12.Size = New System.Drawing.Size(69, 12)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634426)
        '
        'bt1년연장클라우드
        '
        Me.bt1년연장클라우드.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634442), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt1년연장클라우드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt1년연장클라우드.Location = New System.Drawing.Point(313, 171)
        Me.bt1년연장클라우드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634450)
        Me.bt1년연장클라우드.Size = New System.Drawing.Size(88, 36)
        Me.bt1년연장클라우드.TabIndex = 124
        Me.bt1년연장클라우드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634474)
        Me.bt1년연장클라우드.UseCompatibleTextRendering = True
        '
        'lb클라우드금액
        '
        Me.lb클라우드금액.AutoSize = True
        Me.lb클라우드금액.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634486), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb클라우드금액.Location = New System.Drawing.Point(291, 216)
        Me.lb클라우드금액.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634496)
        Me.lb클라우드금액.Size = New System.Drawing.Size(17, 16)
        Me.lb클라우드금액.TabIndex = 126
        Me.lb클라우드금액.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634516)
        '
        'lb만기일클라우드
        '
        Me.lb만기일클라우드.AutoSize = True
        Me.lb만기일클라우드.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634522), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb만기일클라우드.Location = New System.Drawing.Point(93, 216)
        Me.lb만기일클라우드.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634532)
        Me.lb만기일클라우드.Size = New System.Drawing.Size(59, 16)
        Me.lb만기일클라우드.TabIndex = 125
        Me.lb만기일클라우드.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634554)
        '
        'lb클라우드DB정보
        '
        Me.lb클라우드DB정보.AutoSize = True
        Me.lb클라우드DB정보.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634564), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb클라우드DB정보.Location = New System.Drawing.Point(13, 178)
        Me.lb클라우드DB정보.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634574)
        Me.lb클라우드DB정보.Size = New System.Drawing.Size(60, 16)
        Me.lb클라우드DB정보.TabIndex = 130
        Me.lb클라우드DB정보.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634598)
        '
        'DeskDealer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 521)
        Me.Controls.Add(Me.lb클라우드DB정보)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.bt1년연장클라우드)
        Me.Controls.Add(Me.lb클라우드금액)
        Me.Controls.Add(Me.lb만기일클라우드)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bt특수업종신규가입)
        Me.Controls.Add(Me.cb특수업종)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.bt1년연장특수업종)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lb전자충전금액)
        Me.Controls.Add(Me.lb특수업종금액)
        Me.Controls.Add(Me.bt전자충전)
        Me.Controls.Add(Me.lb만기일특수업종)
        Me.Controls.Add(Me.lb현재잔여건수)
        Me.Controls.Add(Me.lb전화)
        Me.Controls.Add(Me.lb사업번호)
        Me.Controls.Add(Me.lb상호)
        Me.Controls.Add(Me.gb전자충전)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634610)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(634634)
        CType(Me.up배수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb전자충전.ResumeLayout(False)
        Me.gb전자충전.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

#End Region
    Friend WithEvents bt전자충전 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb기존 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents tb기존 As System.Windows.Forms.TextBox
    Friend WithEvents tb합계 As System.Windows.Forms.TextBox
    Friend WithEvents tb충전 As System.Windows.Forms.TextBox
    Friend WithEvents bt150 As System.Windows.Forms.Button
    Friend WithEvents bt300 As System.Windows.Forms.Button
    Friend WithEvents bt650 As System.Windows.Forms.Button
    Friend WithEvents bt215 As System.Windows.Forms.Button
    Friend WithEvents bt385 As System.Windows.Forms.Button
    Friend WithEvents bt830 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents up배수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents gb전자충전 As System.Windows.Forms.GroupBox
    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents lb사업번호 As System.Windows.Forms.Label
    Friend WithEvents lb전화 As System.Windows.Forms.Label
    Friend WithEvents lb현재잔여건수 As System.Windows.Forms.Label
    Friend WithEvents lb만기일특수업종 As System.Windows.Forms.Label
    Friend WithEvents lb특수업종금액 As System.Windows.Forms.Label
    Friend WithEvents lb전자충전금액 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt1년연장특수업종 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lb충전후잔여건수 As System.Windows.Forms.Label
    Friend WithEvents cb특수업종 As System.Windows.Forms.ComboBox
    Friend WithEvents bt특수업종신규가입 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents bt1년연장클라우드 As System.Windows.Forms.Button
    Friend WithEvents lb클라우드금액 As System.Windows.Forms.Label
    Friend WithEvents lb만기일클라우드 As System.Windows.Forms.Label
    Friend WithEvents lb클라우드DB정보 As System.Windows.Forms.Label
End Class
