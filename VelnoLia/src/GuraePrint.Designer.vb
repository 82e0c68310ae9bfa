Partial Class GuraePrint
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
    'Windows Form 디자이너를 사용하여 수정하실 수 있습니다.
    'Windows Form 디자이너에서는 코드 편집기를 사용하여 수정할 수 없습니다.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraePrint))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.ck거래처직접선택 = New System.Windows.Forms.CheckBox
        Me.bt복수거래처선택 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck휴대폰문자메시지 = New System.Windows.Forms.CheckBox
        Me.ck제외거래처포함 = New System.Windows.Forms.CheckBox
        Me.gb출력범위.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "~"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "끝점"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Image = CType(resources.GetObject("bt양식변경.Image"), System.Drawing.Image)
        Me.bt양식변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt양식변경.Location = New System.Drawing.Point(264, 175)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(120, 40)
        Me.bt양식변경.TabIndex = 26
        Me.bt양식변경.Text = "양식변경(F2)"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "정렬순서"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 111)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = "입력범위가 없으면 전체출력"
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.ck거래처직접선택)
        Me.gb출력범위.Controls.Add(Me.bt복수거래처선택)
        Me.gb출력범위.Controls.Add(Me.Label3)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 8)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(248, 229)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력범위"
        '
        'ck거래처직접선택
        '
        Me.ck거래처직접선택.AutoSize = True
        Me.ck거래처직접선택.Location = New System.Drawing.Point(10, 164)
        Me.ck거래처직접선택.Name = "ck거래처직접선택"
        Me.ck거래처직접선택.Size = New System.Drawing.Size(108, 16)
        Me.ck거래처직접선택.TabIndex = 116
        Me.ck거래처직접선택.Text = "거래처직접선택"
        '
        'bt복수거래처선택
        '
        Me.bt복수거래처선택.BackColor = System.Drawing.Color.Transparent
        Me.bt복수거래처선택.Enabled = False
        Me.bt복수거래처선택.Location = New System.Drawing.Point(106, 185)
        Me.bt복수거래처선택.Name = "bt복수거래처선택"
        Me.bt복수거래처선택.Size = New System.Drawing.Size(134, 35)
        Me.bt복수거래처선택.TabIndex = 115
        Me.bt복수거래처선택.Text = "복수거래처 선택"
        Me.bt복수거래처선택.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(264, 56)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 40)
        Me.bt취소.TabIndex = 110
        Me.bt취소.Text = "취소(ESC)"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(264, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 109
        Me.bt인쇄.Text = "인쇄(F1)"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'ck휴대폰문자메시지
        '
        Me.ck휴대폰문자메시지.ForeColor = System.Drawing.Color.Blue
        Me.ck휴대폰문자메시지.Location = New System.Drawing.Point(264, 113)
        Me.ck휴대폰문자메시지.Name = "ck휴대폰문자메시지"
        Me.ck휴대폰문자메시지.Size = New System.Drawing.Size(128, 24)
        Me.ck휴대폰문자메시지.TabIndex = 111
        Me.ck휴대폰문자메시지.Text = "휴대폰문자메시지"
        '
        'ck제외거래처포함
        '
        Me.ck제외거래처포함.ForeColor = System.Drawing.Color.Blue
        Me.ck제외거래처포함.Location = New System.Drawing.Point(264, 143)
        Me.ck제외거래처포함.Name = "ck제외거래처포함"
        Me.ck제외거래처포함.Size = New System.Drawing.Size(128, 24)
        Me.ck제외거래처포함.TabIndex = 112
        Me.ck제외거래처포함.Text = "제외거래처포함"
        '
        'GuraePrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(394, 249)
        Me.Controls.Add(Me.ck제외거래처포함)
        Me.Controls.Add(Me.ck휴대폰문자메시지)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.bt양식변경)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GuraePrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "무료양식 등록현황 인쇄"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck제외거래처포함 As System.Windows.Forms.CheckBox
    Friend WithEvents ck거래처직접선택 As System.Windows.Forms.CheckBox
    Friend WithEvents bt복수거래처선택 As System.Windows.Forms.Button
    Friend WithEvents ck휴대폰문자메시지 As System.Windows.Forms.CheckBox
End Class
