Option Strict On
Option Explicit On

Partial Class Ask이미지Url
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너를 사용하여 수정하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents lb메시지 As System.Windows.Forms.Label
    Friend WithEvents tb1 As System.Windows.Forms.TextBox
    Friend WithEvents tb2 As System.Windows.Forms.TextBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb3 As System.Windows.Forms.TextBox
    Friend WithEvents tb5 As System.Windows.Forms.TextBox
    Friend WithEvents tb4 As System.Windows.Forms.TextBox
    Friend WithEvents bt12 As System.Windows.Forms.Button
    Friend WithEvents bt23 As System.Windows.Forms.Button
    Friend WithEvents bt34 As System.Windows.Forms.Button
    Friend WithEvents bt45 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lb메시지 = New System.Windows.Forms.Label
        Me.tb1 = New System.Windows.Forms.TextBox
        Me.tb2 = New System.Windows.Forms.TextBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.tb3 = New System.Windows.Forms.TextBox
        Me.tb5 = New System.Windows.Forms.TextBox
        Me.tb4 = New System.Windows.Forms.TextBox
        Me.bt12 = New System.Windows.Forms.Button
        Me.bt23 = New System.Windows.Forms.Button
        Me.bt34 = New System.Windows.Forms.Button
        Me.bt45 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lb메시지
        '
        Me.lb메시지.AutoSize = True
        Me.lb메시지.Location = New System.Drawing.Point(17, 20)
        Me.lb메시지.Name = "lb메시지"
        Me.lb메시지.Size = New System.Drawing.Size(227, 12)
        Me.lb메시지.TabIndex = 10
        Me.lb메시지.Text = "아래 입력란에 원하는 URL을 입력하십시요."
        Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(14, 89)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(555, 21)
        Me.tb1.TabIndex = 0
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(14, 129)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(555, 21)
        Me.tb2.TabIndex = 1
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(481, 12)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 28)
        Me.bt확인.TabIndex = 5
        Me.bt확인.Text = "확인"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(481, 46)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 28)
        Me.bt취소.TabIndex = 6
        Me.bt취소.Text = "취소"
        '
        'tb3
        '
        Me.tb3.Location = New System.Drawing.Point(14, 166)
        Me.tb3.Name = "tb3"
        Me.tb3.Size = New System.Drawing.Size(555, 21)
        Me.tb3.TabIndex = 2
        '
        'tb5
        '
        Me.tb5.Location = New System.Drawing.Point(14, 241)
        Me.tb5.Name = "tb5"
        Me.tb5.Size = New System.Drawing.Size(555, 21)
        Me.tb5.TabIndex = 4
        '
        'tb4
        '
        Me.tb4.Location = New System.Drawing.Point(14, 204)
        Me.tb4.Name = "tb4"
        Me.tb4.Size = New System.Drawing.Size(555, 21)
        Me.tb4.TabIndex = 3
        '
        'bt12
        '
        Me.bt12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt12.Location = New System.Drawing.Point(575, 102)
        Me.bt12.Name = "bt12"
        Me.bt12.Size = New System.Drawing.Size(18, 32)
        Me.bt12.TabIndex = 11
        Me.bt12.Text = "▲"
        '
        'bt23
        '
        Me.bt23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt23.Location = New System.Drawing.Point(575, 139)
        Me.bt23.Name = "bt23"
        Me.bt23.Size = New System.Drawing.Size(18, 32)
        Me.bt23.TabIndex = 12
        Me.bt23.Text = "▲"
        '
        'bt34
        '
        Me.bt34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt34.Location = New System.Drawing.Point(575, 178)
        Me.bt34.Name = "bt34"
        Me.bt34.Size = New System.Drawing.Size(18, 32)
        Me.bt34.TabIndex = 13
        Me.bt34.Text = "▲"
        '
        'bt45
        '
        Me.bt45.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt45.Location = New System.Drawing.Point(575, 216)
        Me.bt45.Name = "bt45"
        Me.bt45.Size = New System.Drawing.Size(18, 32)
        Me.bt45.TabIndex = 14
        Me.bt45.Text = "▲"
        '
        'Ask이미지Url
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 279)
        Me.Controls.Add(Me.bt45)
        Me.Controls.Add(Me.bt34)
        Me.Controls.Add(Me.bt23)
        Me.Controls.Add(Me.bt12)
        Me.Controls.Add(Me.tb5)
        Me.Controls.Add(Me.tb4)
        Me.Controls.Add(Me.tb3)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.tb2)
        Me.Controls.Add(Me.tb1)
        Me.Controls.Add(Me.lb메시지)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask이미지Url"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "이미지 URL 입력 폼"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
