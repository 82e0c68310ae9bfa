Partial Class PaperInput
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents tb구매코드 As System.Windows.Forms.TextBox
    Friend WithEvents bt수동입력 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt자동입력 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt용지주문 As System.Windows.Forms.Button
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents bt용지코드요청글자동작성 As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaperInput))
        Me.tb구매코드 = New System.Windows.Forms.TextBox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.bt수동입력 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt자동입력 = New System.Windows.Forms.Button()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.bt전자계산서 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt용지주문 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt용지코드요청글자동작성 = New System.Windows.Forms.Button()
        Me.tb상호 = New System.Windows.Forms.TextBox()
        Me.gb1.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb구매코드
        '
        Me.tb구매코드.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb구매코드.Location = New System.Drawing.Point(16, 32)
        Me.tb구매코드.Name = "tb구매코드"
        Me.tb구매코드.Size = New System.Drawing.Size(200, 29)
        Me.tb구매코드.TabIndex = 0
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.bt수동입력)
        Me.gb1.Controls.Add(Me.tb구매코드)
        Me.gb1.Location = New System.Drawing.Point(16, 80)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(232, 128)
        Me.gb1.TabIndex = 0
        Me.gb1.TabStop = False
        Me.gb1.Text = "용지 수동 입력 방법                                                 "
        '
        'bt수동입력
        '
        Me.bt수동입력.BackColor = System.Drawing.Color.Transparent
        Me.bt수동입력.Location = New System.Drawing.Point(96, 72)
        Me.bt수동입력.Name = "bt수동입력"
        Me.bt수동입력.Size = New System.Drawing.Size(120, 40)
        Me.bt수동입력.TabIndex = 1
        Me.bt수동입력.Text = "수동 입력 확인"
        Me.bt수동입력.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "* 일반용지  무료 사용 횟수 : 100매"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt자동입력
        '
        Me.bt자동입력.BackColor = System.Drawing.Color.Transparent
        Me.bt자동입력.ForeColor = System.Drawing.Color.Blue
        Me.bt자동입력.Location = New System.Drawing.Point(132, 120)
        Me.bt자동입력.Name = "bt자동입력"
        Me.bt자동입력.Size = New System.Drawing.Size(156, 40)
        Me.bt자동입력.TabIndex = 0
        Me.bt자동입력.Text = "      자동 입력 확인"
        Me.bt자동입력.UseVisualStyleBackColor = False
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.bt전자계산서)
        Me.gb2.Controls.Add(Me.bt자동입력)
        Me.gb2.Controls.Add(Me.Label2)
        Me.gb2.Location = New System.Drawing.Point(256, 32)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(296, 176)
        Me.gb2.TabIndex = 1
        Me.gb2.TabStop = False
        Me.gb2.Text = "용지 자동 입력 방법"
        '
        'bt전자계산서
        '
        Me.bt전자계산서.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt전자계산서.BackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Blue
        Me.bt전자계산서.Image = CType(resources.GetObject("bt전자계산서.Image"), System.Drawing.Image)
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(6, 120)
        Me.bt전자계산서.Name = "bt전자계산서"
        Me.bt전자계산서.Size = New System.Drawing.Size(120, 40)
        Me.bt전자계산서.TabIndex = 159
        Me.bt전자계산서.TabStop = False
        Me.bt전자계산서.Text = "전자계산서 "
        Me.ToolTip1.SetToolTip(Me.bt전자계산서, "전자계산서상태조회")
        Me.bt전자계산서.UseVisualStyleBackColor = False
        Me.bt전자계산서.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(280, 96)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "1. 아래 고객코드를 어느곳에서도 메모합니다.                 2. 홈페이지 http://www.clinicsoft.ex" & _
        "ample에서 [용지 주문시 추천글 작성 방법]에 의해 추천글을 작성, 입력합니다. "
        '
        'bt용지주문
        '
        Me.bt용지주문.BackColor = System.Drawing.Color.Transparent
        Me.bt용지주문.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt용지주문.ForeColor = System.Drawing.Color.Blue
        Me.bt용지주문.Image = CType(resources.GetObject("bt용지주문.Image"), System.Drawing.Image)
        Me.bt용지주문.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt용지주문.Location = New System.Drawing.Point(340, 232)
        Me.bt용지주문.Name = "bt용지주문"
        Me.bt용지주문.Size = New System.Drawing.Size(204, 40)
        Me.bt용지주문.TabIndex = 5
        Me.bt용지주문.Text = "   용지 주문"
        Me.ToolTip1.SetToolTip(Me.bt용지주문, "용지주문 프로그램 바로가기")
        Me.bt용지주문.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label3.Location = New System.Drawing.Point(27, 295)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(515, 37)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "  * 상호를 구매시와 다르게 입력 하거나 중간에 여러번 변경시 용지 구매하실때 계속 변경해야합니다."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(16, 232)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(72, 40)
        Me.bt도움말.TabIndex = 158
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말 "
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'bt용지코드요청글자동작성
        '
        Me.bt용지코드요청글자동작성.BackColor = System.Drawing.Color.Transparent
        Me.bt용지코드요청글자동작성.ForeColor = System.Drawing.Color.Red
        Me.bt용지코드요청글자동작성.Image = CType(resources.GetObject("bt용지코드요청글자동작성.Image"), System.Drawing.Image)
        Me.bt용지코드요청글자동작성.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt용지코드요청글자동작성.Location = New System.Drawing.Point(112, 234)
        Me.bt용지코드요청글자동작성.Name = "bt용지코드요청글자동작성"
        Me.bt용지코드요청글자동작성.Size = New System.Drawing.Size(199, 40)
        Me.bt용지코드요청글자동작성.TabIndex = 160
        Me.bt용지코드요청글자동작성.Text = "용지 구매 코드 요청"
        Me.ToolTip1.SetToolTip(Me.bt용지코드요청글자동작성, "매월 마지막주 금,토,일,월요일 사용하여주세요")
        Me.bt용지코드요청글자동작성.UseVisualStyleBackColor = False
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(32, 39)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.ReadOnly = True
        Me.tb상호.Size = New System.Drawing.Size(200, 21)
        Me.tb상호.TabIndex = 2
        '
        'PaperInput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(558, 350)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt용지코드요청글자동작성)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt용지주문)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PaperInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "투바이 용지 주문 및 카운트 체크"
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.gb2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
