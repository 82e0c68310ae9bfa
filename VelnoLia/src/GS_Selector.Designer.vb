<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GS_Selector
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GS_Selector))
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.lb거래처전체출력 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox
        Me.gb사원출력범위 = New System.Windows.Forms.GroupBox
        Me.ck개별사원 = New System.Windows.Forms.CheckBox
        Me.lb사원전체출력 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tb사원끝범위 = New System.Windows.Forms.TextBox
        Me.tb사원시작범위 = New System.Windows.Forms.TextBox
        Me.cb사원정렬 = New System.Windows.Forms.ComboBox
        Me.bt사원 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt전체출력 = New System.Windows.Forms.Button
        Me.gb출력범위.SuspendLayout()
        Me.gb사원출력범위.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력범위
        '
        Me.gb출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb출력범위.Controls.Add(Me.bt거래처)
        Me.gb출력범위.Controls.Add(Me.Label7)
        Me.gb출력범위.Controls.Add(Me.Label8)
        Me.gb출력범위.Controls.Add(Me.Label9)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.lb거래처전체출력)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.ck개별거래처)
        Me.gb출력범위.Location = New System.Drawing.Point(12, 12)
        Me.gb출력범위.Name = "gb출력범위"
        Me.gb출력범위.Size = New System.Drawing.Size(232, 152)
        Me.gb출력범위.TabIndex = 103
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = "출력범위"
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(8, 48)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(64, 40)
        Me.bt거래처.TabIndex = 76
        Me.bt거래처.Text = "거래처"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 75
        Me.Label7.Text = "정렬기준"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(80, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "부터"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(192, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "까지"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처끝범위.Location = New System.Drawing.Point(120, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'lb거래처전체출력
        '
        Me.lb거래처전체출력.AutoSize = True
        Me.lb거래처전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처전체출력.Location = New System.Drawing.Point(72, 96)
        Me.lb거래처전체출력.Name = "lb거래처전체출력"
        Me.lb거래처전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb거래처전체출력.TabIndex = 73
        Me.lb거래처전체출력.Text = "<  전체 거래처 출력  >"
        Me.lb거래처전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(216, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'ck개별거래처
        '
        Me.ck개별거래처.BackColor = System.Drawing.Color.Transparent
        Me.ck개별거래처.Location = New System.Drawing.Point(80, 68)
        Me.ck개별거래처.Name = "ck개별거래처"
        Me.ck개별거래처.Size = New System.Drawing.Size(104, 24)
        Me.ck개별거래처.TabIndex = 105
        Me.ck개별거래처.Text = "개별거래처 일경우"
        Me.ck개별거래처.UseVisualStyleBackColor = False
        '
        'gb사원출력범위
        '
        Me.gb사원출력범위.BackColor = System.Drawing.Color.Transparent
        Me.gb사원출력범위.Controls.Add(Me.ck개별사원)
        Me.gb사원출력범위.Controls.Add(Me.lb사원전체출력)
        Me.gb사원출력범위.Controls.Add(Me.Label2)
        Me.gb사원출력범위.Controls.Add(Me.Label4)
        Me.gb사원출력범위.Controls.Add(Me.Label6)
        Me.gb사원출력범위.Controls.Add(Me.tb사원끝범위)
        Me.gb사원출력범위.Controls.Add(Me.tb사원시작범위)
        Me.gb사원출력범위.Controls.Add(Me.cb사원정렬)
        Me.gb사원출력범위.Controls.Add(Me.bt사원)
        Me.gb사원출력범위.Location = New System.Drawing.Point(252, 12)
        Me.gb사원출력범위.Name = "gb사원출력범위"
        Me.gb사원출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb사원출력범위.TabIndex = 102
        Me.gb사원출력범위.TabStop = False
        Me.gb사원출력범위.Text = "출력범위"
        '
        'ck개별사원
        '
        Me.ck개별사원.BackColor = System.Drawing.Color.Transparent
        Me.ck개별사원.Location = New System.Drawing.Point(88, 68)
        Me.ck개별사원.Name = "ck개별사원"
        Me.ck개별사원.Size = New System.Drawing.Size(104, 24)
        Me.ck개별사원.TabIndex = 106
        Me.ck개별사원.Text = "개별사원 일경우"
        Me.ck개별사원.UseVisualStyleBackColor = False
        '
        'lb사원전체출력
        '
        Me.lb사원전체출력.AutoSize = True
        Me.lb사원전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb사원전체출력.Location = New System.Drawing.Point(88, 96)
        Me.lb사원전체출력.Name = "lb사원전체출력"
        Me.lb사원전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb사원전체출력.TabIndex = 76
        Me.lb사원전체출력.Text = "<  전체 사원 출력  >"
        Me.lb사원전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "정렬기준"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "부터"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "까지"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb사원끝범위
        '
        Me.tb사원끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb사원끝범위.Name = "tb사원끝범위"
        Me.tb사원끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원끝범위.TabIndex = 1
        '
        'tb사원시작범위
        '
        Me.tb사원시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb사원시작범위.Name = "tb사원시작범위"
        Me.tb사원시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb사원시작범위.TabIndex = 0
        '
        'cb사원정렬
        '
        Me.cb사원정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb사원정렬.Name = "cb사원정렬"
        Me.cb사원정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb사원정렬.TabIndex = 71
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(8, 48)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(64, 40)
        Me.bt사원.TabIndex = 77
        Me.bt사원.Text = "사원"
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Image = CType(resources.GetObject("bt확인.Image"), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(388, 170)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(112, 48)
        Me.bt확인.TabIndex = 104
        Me.bt확인.TabStop = False
        Me.bt확인.Text = "  확인(&V)"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt전체출력
        '
        Me.bt전체출력.Location = New System.Drawing.Point(20, 174)
        Me.bt전체출력.Name = "bt전체출력"
        Me.bt전체출력.Size = New System.Drawing.Size(64, 40)
        Me.bt전체출력.TabIndex = 105
        Me.bt전체출력.Text = "전체출력"
        '
        'GS_Selector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 227)
        Me.Controls.Add(Me.bt전체출력)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.gb사원출력범위)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GS_Selector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GS_Selector"
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.gb사원출력범위.ResumeLayout(False)
        Me.gb사원출력범위.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처전체출력 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents ck개별거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents gb사원출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents ck개별사원 As System.Windows.Forms.CheckBox
    Friend WithEvents lb사원전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tb사원끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents cb사원정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt전체출력 As System.Windows.Forms.Button
End Class
