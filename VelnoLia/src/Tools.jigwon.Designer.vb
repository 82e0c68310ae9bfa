Partial Class JIGWON
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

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

    'Windows Form 디자이너를 사용하여 수정합니다.
    'Windows Form 디자이너를 사용하여 수정하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt임시사용승인 As System.Windows.Forms.Button
    Friend WithEvents btVIP승인 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents HDSN As System.Windows.Forms.TextBox
    Friend WithEvents YYMMDD As System.Windows.Forms.TextBox
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt데모사용자 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.btVIP승인 = New System.Windows.Forms.Button
        Me.bt임시사용승인 = New System.Windows.Forms.Button
        Me.HDSN = New System.Windows.Forms.TextBox
        Me.YYMMDD = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.bt데모사용자 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.ForeColor = System.Drawing.Color.Black
        Me.tb상호.Location = New System.Drawing.Point(88, 16)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.ReadOnly = True
        Me.tb상호.Size = New System.Drawing.Size(216, 22)
        Me.tb상호.TabIndex = 76
        Me.tb상호.Text = ""
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(16, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 77
        Me.Button1.Text = "상호"
        '
        'bt종료
        '
        Me.bt종료.ForeColor = System.Drawing.Color.Black
        Me.bt종료.Location = New System.Drawing.Point(440, 16)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 40)
        Me.bt종료.TabIndex = 80
        Me.bt종료.Text = "종료"
        '
        'btVIP승인
        '
        Me.btVIP승인.ForeColor = System.Drawing.Color.Black
        Me.btVIP승인.Location = New System.Drawing.Point(16, 96)
        Me.btVIP승인.Name = "btVIP승인"
        Me.btVIP승인.Size = New System.Drawing.Size(128, 40)
        Me.btVIP승인.TabIndex = 81
        Me.btVIP승인.Text = "VIP정식사용 승인키 다운"
        '
        'bt임시사용승인
        '
        Me.bt임시사용승인.ForeColor = System.Drawing.Color.Black
        Me.bt임시사용승인.Location = New System.Drawing.Point(184, 96)
        Me.bt임시사용승인.Name = "bt임시사용승인"
        Me.bt임시사용승인.Size = New System.Drawing.Size(120, 40)
        Me.bt임시사용승인.TabIndex = 82
        Me.bt임시사용승인.Text = "VIP임시사용 승인키 다운"
        '
        'HDSN
        '
        Me.HDSN.ForeColor = System.Drawing.Color.Black
        Me.HDSN.Location = New System.Drawing.Point(88, 56)
        Me.HDSN.Name = "HDSN"
        Me.HDSN.Size = New System.Drawing.Size(112, 21)
        Me.HDSN.TabIndex = 83
        Me.HDSN.Text = ""
        '
        'YYMMDD
        '
        Me.YYMMDD.ForeColor = System.Drawing.Color.Black
        Me.YYMMDD.Location = New System.Drawing.Point(16, 144)
        Me.YYMMDD.Name = "YYMMDD"
        Me.YYMMDD.Size = New System.Drawing.Size(136, 21)
        Me.YYMMDD.TabIndex = 84
        Me.YYMMDD.Text = ""
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(16, 56)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 23)
        Me.Button2.TabIndex = 85
        Me.Button2.Text = "HDSN"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(16, 176)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(136, 23)
        Me.Button4.TabIndex = 86
        Me.Button4.Text = "YYYYMMDD(체크 사용일)"
        '
        'bt데모사용자
        '
        Me.bt데모사용자.ForeColor = System.Drawing.Color.Black
        Me.bt데모사용자.Location = New System.Drawing.Point(320, 16)
        Me.bt데모사용자.Name = "bt데모사용자"
        Me.bt데모사용자.Size = New System.Drawing.Size(104, 40)
        Me.bt데모사용자.TabIndex = 87
        Me.bt데모사용자.Text = "데모사용자다운"
        '
        'JIGWON
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(546, 214)
        Me.Controls.Add(Me.bt데모사용자)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.YYMMDD)
        Me.Controls.Add(Me.HDSN)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt임시사용승인)
        Me.Controls.Add(Me.btVIP승인)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "JIGWON"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "사용자관리"
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
