Partial Public Class CMS
    Inherits System.Windows.Forms.Form

#Region " Windows Form 디자이너에서 생성한 코드 "

    'Form이 컴포넌트 목록을 정리하도록 Dispose를 재정의합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    'MultiLanguage.LoadLanguage(Me) 를 사용하는 경우 다국어 처리가 필요하지 않는 항목들은
    'MultiLanguage.LoadLanguage(Me) 아래에 코드를 추가하여 변경된 내용이 다국어 처리에 영향을 주지 않도록 합니다.
    'LormeLia 닷넷에서는 MultiLanguage.LoadLanguage(Me) 를 호출하지 않으면 다국어 처리를 Visual Studio 디자이너를 사용하여 할 수 없습니다.
    'MultiLanguage.LoadLanguage(Me) 를 사용하지 않으면 Visual Studio 디자이너를 사용하여 다국어 처리를 할 수 있지만
    '- Visual Studio 디자이너의 버그 때문에 디자이너의 InitializeComponent()에 코드가 추가되어
    'KFC 에서 다시 빌드하면 다국어 처리가 한쪽 언어로 통일되는 문제가 있으므로 절대 사용하지 마십시오.
    'MultiLanguage.LoadLanguage(Me) 를 사용하지 않았다면 KFC에서 다시 빌드하고도 디자이너상에서 변경된 내용이 유지되는지 반드시 확인하십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        If ErrCatch.DO_ERR_NO_EXE Then Exit Sub
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CMS))
        Me.rd자동이체 = New System.Windows.Forms.RadioButton
        Me.rd신용카드 = New System.Windows.Forms.RadioButton
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt신청 = New System.Windows.Forms.Button
        Me.lb사업번호 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb이체금액 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb결재일 = New System.Windows.Forms.ComboBox
        Me.lb상호 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rd자동이체
        '
        Me.rd자동이체.Checked = True
        Me.rd자동이체.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd자동이체.ForeColor = System.Drawing.Color.Blue
        Me.rd자동이체.Location = New System.Drawing.Point(16, 16)
        Me.rd자동이체.Name = "rd자동이체"
        Me.rd자동이체.Size = New System.Drawing.Size(104, 24)
        Me.rd자동이체.TabIndex = 0
        Me.rd자동이체.TabStop = True
        Me.rd자동이체.Text = "자동이체"
        '
        'rd신용카드
        '
        Me.rd신용카드.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd신용카드.Location = New System.Drawing.Point(16, 48)
        Me.rd신용카드.Name = "rd신용카드"
        Me.rd신용카드.Size = New System.Drawing.Size(104, 24)
        Me.rd신용카드.TabIndex = 1
        Me.rd신용카드.Text = "신용카드"
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.SystemColors.Control
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(200, 127)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(80, 48)
        Me.bt도움말.TabIndex = 163
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.Location = New System.Drawing.Point(200, 72)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(80, 48)
        Me.bt취소.TabIndex = 162
        Me.bt취소.Text = "취소"
        '
        'bt신청
        '
        Me.bt신청.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt신청.ForeColor = System.Drawing.Color.Blue
        Me.bt신청.Location = New System.Drawing.Point(200, 16)
        Me.bt신청.Name = "bt신청"
        Me.bt신청.Size = New System.Drawing.Size(80, 48)
        Me.bt신청.TabIndex = 161
        Me.bt신청.Text = "신청"
        '
        'lb사업번호
        '
        Me.lb사업번호.AutoSize = True
        Me.lb사업번호.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb사업번호.ForeColor = System.Drawing.Color.Blue
        Me.lb사업번호.Location = New System.Drawing.Point(16, 160)
        Me.lb사업번호.Name = "lb사업번호"
        Me.lb사업번호.Size = New System.Drawing.Size(75, 15)
        Me.lb사업번호.TabIndex = 164
        Me.lb사업번호.Text = "1234567890"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 223)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 165
        Me.Label2.Text = "이체금액 :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "결제일 :"
        '
        'tb이체금액
        '
        Me.tb이체금액.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb이체금액.Location = New System.Drawing.Point(107, 219)
        Me.tb이체금액.Name = "tb이체금액"
        Me.tb이체금액.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb이체금액.Size = New System.Drawing.Size(100, 25)
        Me.tb이체금액.TabIndex = 167
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(155, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "일"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb결재일
        '
        Me.cb결재일.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb결재일.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb결재일.Location = New System.Drawing.Point(107, 254)
        Me.cb결재일.Name = "cb결재일"
        Me.cb결재일.Size = New System.Drawing.Size(48, 24)
        Me.cb결재일.TabIndex = 189
        '
        'lb상호
        '
        Me.lb상호.AutoSize = True
        Me.lb상호.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb상호.ForeColor = System.Drawing.Color.Blue
        Me.lb상호.Location = New System.Drawing.Point(16, 191)
        Me.lb상호.Name = "lb상호"
        Me.lb상호.Size = New System.Drawing.Size(41, 15)
        Me.lb상호.TabIndex = 191
        Me.lb상호.Text = "1234 "
        '
        'CMS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(292, 306)
        Me.Controls.Add(Me.lb상호)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb결재일)
        Me.Controls.Add(Me.tb이체금액)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lb사업번호)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt신청)
        Me.Controls.Add(Me.rd신용카드)
        Me.Controls.Add(Me.rd자동이체)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Friend WithEvents rd자동이체 As System.Windows.Forms.RadioButton
    Friend WithEvents rd신용카드 As System.Windows.Forms.RadioButton
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt신청 As System.Windows.Forms.Button
    Friend WithEvents lb사업번호 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb이체금액 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb결재일 As System.Windows.Forms.ComboBox
    Friend WithEvents lb상호 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
