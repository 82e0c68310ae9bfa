Partial Class HelpInstall
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cb자주사용 As System.Windows.Forms.ComboBox
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpInstall))
        Me.cb자주사용 = New System.Windows.Forms.ComboBox
        Me.bt세부내용보기 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cb자주사용
        '
        Me.cb자주사용.DropDownHeight = 150
        Me.cb자주사용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb자주사용.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb자주사용.IntegralHeight = False
        Me.cb자주사용.ItemHeight = 17
        Me.cb자주사용.Location = New System.Drawing.Point(12, 73)
        Me.cb자주사용.MaxDropDownItems = 10
        Me.cb자주사용.Name = "cb자주사용"
        Me.cb자주사용.Size = New System.Drawing.Size(458, 25)
        Me.cb자주사용.TabIndex = 88
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt세부내용보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt세부내용보기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt세부내용보기.FlatAppearance.BorderSize = 0
        Me.bt세부내용보기.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt세부내용보기.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt세부내용보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt세부내용보기.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt세부내용보기.ForeColor = System.Drawing.Color.White
        Me.bt세부내용보기.Image = CType(resources.GetObject("bt세부내용보기.Image"), System.Drawing.Image)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(484, 73)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(72, 25)
        Me.bt세부내용보기.TabIndex = 89
        Me.bt세부내용보기.Text = "    보기"
        Me.bt세부내용보기.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 15)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "zalroro 경영박사2007 제품을 구입해 주셔서 대단히 고맙습니다.  "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(446, 15)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "귀사의 성공적인 전산화를 위해 zalroro 임직원 모두는 최선을 다하겠습니다.  "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(12, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(425, 15)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "궁금하신점은 설치후 기타관리 7번 [서비스메신저]로 언제든지 문의해 주세요."
        '
        'HelpInstall
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(570, 144)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt세부내용보기)
        Me.Controls.Add(Me.cb자주사용)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpInstall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "설치 도움말"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
