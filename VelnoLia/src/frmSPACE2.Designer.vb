Partial Class frmSPACE2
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    'Windows Form 디자이너를 사용해서 수정하려면 코드 편집기를 사용하지 마십시오.
    Friend WithEvents tb하 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb좌 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb상 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb도장1좌 As System.Windows.Forms.TextBox
    Friend WithEvents tb도장1상 As System.Windows.Forms.TextBox
    Friend WithEvents tb도장2좌 As System.Windows.Forms.TextBox
    Friend WithEvents tb도장2상 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tb하 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tb좌 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tb상 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.tb도장1좌 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb도장1상 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tb도장2좌 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb도장2상 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb하
        '
        Me.tb하.BackColor = System.Drawing.SystemColors.Control
        Me.tb하.Location = New System.Drawing.Point(56, 88)
        Me.tb하.Name = "tb하"
        Me.tb하.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb하.Size = New System.Drawing.Size(40, 22)
        Me.tb하.TabIndex = 63
        Me.tb하.TabStop = False
        Me.tb하.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(16, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "하단:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb좌
        '
        Me.tb좌.BackColor = System.Drawing.SystemColors.Control
        Me.tb좌.Location = New System.Drawing.Point(56, 56)
        Me.tb좌.Name = "tb좌"
        Me.tb좌.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb좌.Size = New System.Drawing.Size(40, 22)
        Me.tb좌.TabIndex = 61
        Me.tb좌.TabStop = False
        Me.tb좌.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "좌측:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb상
        '
        Me.tb상.BackColor = System.Drawing.SystemColors.Control
        Me.tb상.Location = New System.Drawing.Point(56, 24)
        Me.tb상.Name = "tb상"
        Me.tb상.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb상.Size = New System.Drawing.Size(40, 22)
        Me.tb상.TabIndex = 59
        Me.tb상.TabStop = False
        Me.tb상.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "상단:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(184, 56)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 40)
        Me.bt취소.TabIndex = 81
        Me.bt취소.Text = "취 소"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(184, 16)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(120, 40)
        Me.bt확인.TabIndex = 80
        Me.bt확인.Text = "확 인"
        '
        'tb도장1좌
        '
        Me.tb도장1좌.BackColor = System.Drawing.SystemColors.Control
        Me.tb도장1좌.Location = New System.Drawing.Point(232, 32)
        Me.tb도장1좌.Name = "tb도장1좌"
        Me.tb도장1좌.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb도장1좌.Size = New System.Drawing.Size(40, 22)
        Me.tb도장1좌.TabIndex = 85
        Me.tb도장1좌.TabStop = False
        Me.tb도장1좌.Text = "10"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(192, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "좌표:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb도장1상
        '
        Me.tb도장1상.BackColor = System.Drawing.SystemColors.Control
        Me.tb도장1상.Location = New System.Drawing.Point(128, 32)
        Me.tb도장1상.Name = "tb도장1상"
        Me.tb도장1상.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb도장1상.Size = New System.Drawing.Size(40, 22)
        Me.tb도장1상.TabIndex = 83
        Me.tb도장1상.TabStop = False
        Me.tb도장1상.Text = "10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(16, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "도장 만들기 1번 좌표:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb도장2좌
        '
        Me.tb도장2좌.BackColor = System.Drawing.SystemColors.Control
        Me.tb도장2좌.Location = New System.Drawing.Point(232, 72)
        Me.tb도장2좌.Name = "tb도장2좌"
        Me.tb도장2좌.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb도장2좌.Size = New System.Drawing.Size(40, 22)
        Me.tb도장2좌.TabIndex = 89
        Me.tb도장2좌.TabStop = False
        Me.tb도장2좌.Text = "7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(192, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "좌표:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb도장2상
        '
        Me.tb도장2상.BackColor = System.Drawing.SystemColors.Control
        Me.tb도장2상.Location = New System.Drawing.Point(128, 72)
        Me.tb도장2상.Name = "tb도장2상"
        Me.tb도장2상.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb도장2상.Size = New System.Drawing.Size(40, 22)
        Me.tb도장2상.TabIndex = 87
        Me.tb도장2상.TabStop = False
        Me.tb도장2상.Text = "10"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tb도장2좌)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tb도장2상)
        Me.GroupBox1.Controls.Add(Me.tb도장1좌)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tb도장1상)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 112)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "키오스크 세팅"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(16, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 13)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "도장 만들기 2번 좌표:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tb상)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tb좌)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tb하)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 120)
        Me.GroupBox2.TabIndex = 91
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "여백"
        '
        'frmSPACE2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 15)
        Me.ClientSize = New System.Drawing.Size(312, 261)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Name = "frmSPACE2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "키오스크 설정"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
