<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NicePhone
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NicePhone))
        Me.rd1 = New System.Windows.Forms.RadioButton
        Me.rd2 = New System.Windows.Forms.RadioButton
        Me.bt인증 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cb복수사용자 = New System.Windows.Forms.ComboBox
        Me.tb약관 = New System.Windows.Forms.TextBox
        Me.rd동의함 = New System.Windows.Forms.RadioButton
        Me.rd동의안함 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rd3 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rd1
        '
        Me.rd1.AutoSize = True
        Me.rd1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd1.Location = New System.Drawing.Point(10, 17)
        Me.rd1.Name = "rd1"
        Me.rd1.Size = New System.Drawing.Size(211, 16)
        Me.rd1.TabIndex = 0
        Me.rd1.TabStop = True
        Me.rd1.Text = "KT&&G홈비즈(Zen-base VoIP Phone)"
        Me.rd1.UseVisualStyleBackColor = True
        '
        'rd2
        '
        Me.rd2.AutoSize = True
        Me.rd2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd2.Location = New System.Drawing.Point(10, 54)
        Me.rd2.Name = "rd2"
        Me.rd2.Size = New System.Drawing.Size(212, 16)
        Me.rd2.TabIndex = 1
        Me.rd2.TabStop = True
        Me.rd2.Text = "KT스카이라이프 (Zen-base Phone)"
        Me.rd2.UseVisualStyleBackColor = True
        '
        'bt인증
        '
        Me.bt인증.BackColor = System.Drawing.Color.Transparent
        Me.bt인증.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt인증.FlatAppearance.BorderSize = 0
        Me.bt인증.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt인증.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt인증.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt인증.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt인증.Location = New System.Drawing.Point(48, 407)
        Me.bt인증.Name = "bt인증"
        Me.bt인증.Size = New System.Drawing.Size(182, 28)
        Me.bt인증.TabIndex = 5
        Me.bt인증.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 382)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(260, 16)
        Me.CheckBox1.TabIndex = 133
        Me.CheckBox1.Text = "약관을 모두 확인하였으며 이용에 동의합니다."
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cb복수사용자
        '
        Me.cb복수사용자.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수사용자.Location = New System.Drawing.Point(36, 448)
        Me.cb복수사용자.MaxDropDownItems = 20
        Me.cb복수사용자.Name = "cb복수사용자"
        Me.cb복수사용자.Size = New System.Drawing.Size(208, 20)
        Me.cb복수사용자.TabIndex = 137
        '
        'tb약관
        '
        Me.tb약관.Location = New System.Drawing.Point(22, 258)
        Me.tb약관.Multiline = True
        Me.tb약관.Name = "tb약관"
        Me.tb약관.ReadOnly = True
        Me.tb약관.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb약관.Size = New System.Drawing.Size(241, 63)
        Me.tb약관.TabIndex = 138
        '
        'rd동의함
        '
        Me.rd동의함.AutoSize = True
        Me.rd동의함.Location = New System.Drawing.Point(51, 343)
        Me.rd동의함.Name = "rd동의함"
        Me.rd동의함.Size = New System.Drawing.Size(77, 16)
        Me.rd동의함.TabIndex = 139
        Me.rd동의함.TabStop = True
        Me.rd동의함.Text = "위약조건 동의"
        Me.rd동의함.UseVisualStyleBackColor = True
        '
        'rd동의안함
        '
        Me.rd동의안함.AutoSize = True
        Me.rd동의안함.Location = New System.Drawing.Point(152, 343)
        Me.rd동의안함.Name = "rd동의안함"
        Me.rd동의안함.Size = New System.Drawing.Size(71, 16)
        Me.rd동의안함.TabIndex = 140
        Me.rd동의안함.TabStop = True
        Me.rd동의안함.Text = "동의하지않음"
        Me.rd동의안함.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.rd3)
        Me.GroupBox1.Controls.Add(Me.rd1)
        Me.GroupBox1.Controls.Add(Me.rd2)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 128)
        Me.GroupBox1.TabIndex = 141
        Me.GroupBox1.TabStop = False
        '
        'rd3
        '
        Me.rd3.AutoSize = True
        Me.rd3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd3.Location = New System.Drawing.Point(11, 105)
        Me.rd3.Name = "rd3"
        Me.rd3.Size = New System.Drawing.Size(213, 16)
        Me.rd3.TabIndex = 2
        Me.rd3.TabStop = True
        Me.rd3.Text = "KT&&G (Peter-by-line VoIP Phone)"
        Me.rd3.UseVisualStyleBackColor = True
        '
        'NicePhone
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(284, 511)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt인증)
        Me.Controls.Add(Me.rd동의안함)
        Me.Controls.Add(Me.rd동의함)
        Me.Controls.Add(Me.tb약관)
        Me.Controls.Add(Me.cb복수사용자)
        Me.Controls.Add(Me.CheckBox1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NicePhone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "인터넷전화 서비스 이용계약서"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rd1 As System.Windows.Forms.RadioButton
    Friend WithEvents rd2 As System.Windows.Forms.RadioButton
    Friend WithEvents bt인증 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb복수사용자 As System.Windows.Forms.ComboBox
    Friend WithEvents tb약관 As System.Windows.Forms.TextBox
    Friend WithEvents rd동의함 As System.Windows.Forms.RadioButton
    Friend WithEvents rd동의안함 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd3 As System.Windows.Forms.RadioButton
End Class
