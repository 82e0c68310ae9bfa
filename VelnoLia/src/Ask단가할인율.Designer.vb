<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ask단가할인율
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb할인율 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button

    '필수 구성 요소입니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.tb할인율 = New System.Windows.Forms.TextBox
        Me.lb거래처 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(22, 121)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 1
        Me.bt확인.Text = "확인"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(110, 121)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 2
        Me.bt취소.Text = "취소"
        '
        'tb할인율
        '
        Me.tb할인율.Font = New System.Drawing.Font("굴림체", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb할인율.Location = New System.Drawing.Point(35, 23)
        Me.tb할인율.Name = "tb할인율"
        Me.tb할인율.Size = New System.Drawing.Size(108, 29)
        Me.tb할인율.TabIndex = 0
        '
        'lb거래처
        '
        Me.lb거래처.AutoSize = True
        Me.lb거래처.Font = New System.Drawing.Font("굴림체", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb거래처.Location = New System.Drawing.Point(149, 26)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(24, 19)
        Me.lb거래처.TabIndex = 145
        Me.lb거래처.Text = "%"
        Me.lb거래처.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 12)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "단가 할인율을 입력하세요"
        '
        'Ask단가할인율
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(215, 183)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb거래처)
        Me.Controls.Add(Me.tb할인율)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask단가할인율"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "단가 할인율 "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
