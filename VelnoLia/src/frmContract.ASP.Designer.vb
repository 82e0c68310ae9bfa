Partial Class ContractASP
    Inherits System.Windows.Forms.Form

    'Form의 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd동의함 As System.Windows.Forms.RadioButton
    Friend WithEvents rd동의안함 As System.Windows.Forms.RadioButton
    Friend WithEvents bt진행 As System.Windows.Forms.Button
    Friend WithEvents tb계약서 As System.Windows.Forms.TextBox

    'Windows Form 디자이너는 다음 프로시저를 필요로 합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tb계약서 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rd동의함 = New System.Windows.Forms.RadioButton()
        Me.rd동의안함 = New System.Windows.Forms.RadioButton()
        Me.bt진행 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'tb계약서
        '
        Me.tb계약서.Location = New System.Drawing.Point(12, 12)
        Me.tb계약서.Multiline = True
        Me.tb계약서.Name = "tb계약서"
        Me.tb계약서.ReadOnly = True
        Me.tb계약서.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb계약서.Size = New System.Drawing.Size(367, 157)
        Me.tb계약서.TabIndex = 0
        Me.tb계약서.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "본 ASP 서비스는 상기 이용 약관에 동의하십니까?"
        '
        'rd동의함
        '
        Me.rd동의함.Location = New System.Drawing.Point(14, 202)
        Me.rd동의함.Name = "rd동의함"
        Me.rd동의함.Size = New System.Drawing.Size(104, 24)
        Me.rd동의함.TabIndex = 2
        Me.rd동의함.Text = "동의함"
        '
        'rd동의안함
        '
        Me.rd동의안함.Checked = True
        Me.rd동의안함.Location = New System.Drawing.Point(14, 224)
        Me.rd동의안함.Name = "rd동의안함"
        Me.rd동의안함.Size = New System.Drawing.Size(146, 24)
        Me.rd동의안함.TabIndex = 0
        Me.rd동의안함.TabStop = True
        Me.rd동의안함.Text = "동의안함"
        '
        'bt진행
        '
        Me.bt진행.Location = New System.Drawing.Point(266, 232)
        Me.bt진행.Name = "bt진행"
        Me.bt진행.Size = New System.Drawing.Size(113, 35)
        Me.bt진행.TabIndex = 4
        Me.bt진행.Text = "진행"
        '
        'ContractASP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(391, 279)
        Me.Controls.Add(Me.bt진행)
        Me.Controls.Add(Me.rd동의안함)
        Me.Controls.Add(Me.rd동의함)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb계약서)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ContractASP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "이용약관 및 안내사항"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
