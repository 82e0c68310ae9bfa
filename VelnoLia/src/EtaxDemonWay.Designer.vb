<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EtaxDemonWay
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
        If mdi.bkFlag(6352) Then Exit Sub

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EtaxDemonWay))
        Me.lb복수공급자선택 = New System.Windows.Forms.Label
        Me.cb복수사용자 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.bt전송방법변경 = New System.Windows.Forms.Button
        Me.cb전송방법 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lb국세청전송방법 = New System.Windows.Forms.Label
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lb복수공급자선택
        '
        Me.lb복수공급자선택.AutoSize = True
        Me.lb복수공급자선택.Location = New System.Drawing.Point(1, 35)
        Me.lb복수공급자선택.Name = "lb복수공급자선택"
        Me.lb복수공급자선택.Size = New System.Drawing.Size(93, 12)
        Me.lb복수공급자선택.TabIndex = 139
        Me.lb복수공급자선택.Text = "계좌(복수개 계좌)"
        '
        'cb복수사용자
        '
        Me.cb복수사용자.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수사용자.Location = New System.Drawing.Point(3, 12)
        Me.cb복수사용자.MaxDropDownItems = 20
        Me.cb복수사용자.Name = "cb복수사용자"
        Me.cb복수사용자.Size = New System.Drawing.Size(208, 20)
        Me.cb복수사용자.TabIndex = 138
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 12)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "좌시스템 액세스 패스워드"
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(3, 86)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.Size = New System.Drawing.Size(143, 21)
        Me.tb패스워드.TabIndex = 141
        '
        'bt전송방법변경
        '
        Me.bt전송방법변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전송방법변경.Image = CType(resources.GetObject("bt전송방법변경.Image"), System.Drawing.Image)
        Me.bt전송방법변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전송방법변경.Location = New System.Drawing.Point(191, 107)
        Me.bt전송방법변경.Name = "bt전송방법변경"
        Me.bt전송방법변경.Size = New System.Drawing.Size(118, 41)
        Me.bt전송방법변경.TabIndex = 140
        Me.bt전송방법변경.Text = "전송방법 변경"
        Me.bt전송방법변경.UseVisualStyleBackColor = True
        '
        'cb전송방법
        '
        Me.cb전송방법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb전송방법.Location = New System.Drawing.Point(3, 113)
        Me.cb전송방법.MaxDropDownItems = 20
        Me.cb전송방법.Name = "cb전송방법"
        Me.cb전송방법.Size = New System.Drawing.Size(143, 20)
        Me.cb전송방법.TabIndex = 143
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(1, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 12)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = "국세청 전송방법"
        '
        'lb국세청전송방법
        '
        Me.lb국세청전송방법.AutoSize = True
        Me.lb국세청전송방법.ForeColor = System.Drawing.Color.Blue
        Me.lb국세청전송방법.Location = New System.Drawing.Point(217, 15)
        Me.lb국세청전송방법.Name = "lb국세청전송방법"
        Me.lb국세청전송방법.Size = New System.Drawing.Size(93, 12)
        Me.lb국세청전송방법.TabIndex = 145
        Me.lb국세청전송방법.Text = "국세청 전송방법"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(285, 77)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'EtaxDemonWay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 158)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.lb국세청전송방법)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb전송방법)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.bt전송방법변경)
        Me.Controls.Add(Me.lb복수공급자선택)
        Me.Controls.Add(Me.cb복수사용자)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EtaxDemonWay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자세금계산서 국세청 전송 방법"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb복수공급자선택 As System.Windows.Forms.Label
    Friend WithEvents cb복수사용자 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt전송방법변경 As System.Windows.Forms.Button
    Friend WithEvents cb전송방법 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lb국세청전송방법 As System.Windows.Forms.Label
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
End Class
