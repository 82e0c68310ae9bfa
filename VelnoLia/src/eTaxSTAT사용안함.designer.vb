Option Strict Off
Option Explicit On 
Partial Class eTaxSTAT사용안함
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents rd승인취소 As System.Windows.Forms.RadioButton
    Friend WithEvents rd재발행 As System.Windows.Forms.RadioButton
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt입출금취소 As System.Windows.Forms.Button
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eTaxSTAT사용안함))
        Me.rd승인취소 = New System.Windows.Forms.RadioButton
        Me.rd재발행 = New System.Windows.Forms.RadioButton
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.bt입출금취소 = New System.Windows.Forms.Button
        Me.bt실행 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'rd승인취소
        '
        Me.rd승인취소.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd승인취소.Location = New System.Drawing.Point(16, 16)
        Me.rd승인취소.Name = "rd승인취소"
        Me.rd승인취소.Size = New System.Drawing.Size(104, 24)
        Me.rd승인취소.TabIndex = 0
        Me.rd승인취소.Text = "승인취소"
        '
        'rd재발행
        '
        Me.rd재발행.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd재발행.Location = New System.Drawing.Point(16, 48)
        Me.rd재발행.Name = "rd재발행"
        Me.rd재발행.Size = New System.Drawing.Size(104, 24)
        Me.rd재발행.TabIndex = 1
        Me.rd재발행.Text = "재발행"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.SystemColors.Control
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(200, 128)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(80, 48)
        Me.bt도움말.TabIndex = 163
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt입출금취소
        '
        Me.bt입출금취소.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입출금취소.Location = New System.Drawing.Point(200, 72)
        Me.bt입출금취소.Name = "bt입출금취소"
        Me.bt입출금취소.Size = New System.Drawing.Size(80, 48)
        Me.bt입출금취소.TabIndex = 162
        Me.bt입출금취소.Text = "종료"
        '
        'bt실행
        '
        Me.bt실행.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt실행.Location = New System.Drawing.Point(200, 16)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(80, 48)
        Me.bt실행.TabIndex = 161
        Me.bt실행.Text = "실행"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 12)
        Me.Label1.TabIndex = 164
        Me.Label1.Text = "Label4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 165
        Me.Label2.Text = "Label5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 12)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "Label6"
        '
        'eTaxSTAT사용안함
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt입출금취소)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.rd재발행)
        Me.Controls.Add(Me.rd승인취소)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eTaxSTAT사용안함"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자세금 계산서"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
