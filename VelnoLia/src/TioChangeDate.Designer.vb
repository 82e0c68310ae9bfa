<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TioChangeDate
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt날짜변경 = New System.Windows.Forms.Button()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bt날짜복사 = New System.Windows.Forms.Button()
        Me.gb사원 = New System.Windows.Forms.GroupBox()
        Me.bt사원삭제 = New System.Windows.Forms.Button()
        Me.bt사원변경 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt사원 = New System.Windows.Forms.Button()
        Me.tb사원 = New System.Windows.Forms.TextBox()
        Me.gb거래처 = New System.Windows.Forms.GroupBox()
        Me.bt거래처변경 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.gb사원.SuspendLayout()
        Me.gb거래처.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(117, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = ""
        '
        'bt날짜변경
        '
        Me.bt날짜변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날짜변경.Location = New System.Drawing.Point(168, 20)
        Me.bt날짜변경.Name = "bt날짜변경"
        Me.bt날짜변경.Size = New System.Drawing.Size(73, 26)
        Me.bt날짜변경.TabIndex = 134
        Me.bt날짜변경.Text = ""
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = ""
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(19, 22)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(95, 21)
        Me.dt1.TabIndex = 133
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt날짜복사)
        Me.GroupBox1.Controls.Add(Me.bt날짜변경)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 107)
        Me.GroupBox1.TabIndex = 136
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'bt날짜복사
        '
        Me.bt날짜복사.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날짜복사.Location = New System.Drawing.Point(168, 64)
        Me.bt날짜복사.Name = "bt날짜복사"
        Me.bt날짜복사.Size = New System.Drawing.Size(73, 26)
        Me.bt날짜복사.TabIndex = 136
        Me.bt날짜복사.Text = ""
        '
        'gb사원
        '
        Me.gb사원.Controls.Add(Me.bt사원삭제)
        Me.gb사원.Controls.Add(Me.bt사원변경)
        Me.gb사원.Controls.Add(Me.Label1)
        Me.gb사원.Controls.Add(Me.bt사원)
        Me.gb사원.Controls.Add(Me.tb사원)
        Me.gb사원.Location = New System.Drawing.Point(12, 135)
        Me.gb사원.Name = "gb사원"
        Me.gb사원.Size = New System.Drawing.Size(268, 125)
        Me.gb사원.TabIndex = 137
        Me.gb사원.TabStop = False
        Me.gb사원.Text = ""
        '
        'bt사원삭제
        '
        Me.bt사원삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사원삭제.Location = New System.Drawing.Point(168, 90)
        Me.bt사원삭제.Name = "bt사원삭제"
        Me.bt사원삭제.Size = New System.Drawing.Size(73, 26)
        Me.bt사원삭제.TabIndex = 138
        Me.bt사원삭제.Text = ""
        '
        'bt사원변경
        '
        Me.bt사원변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사원변경.Location = New System.Drawing.Point(168, 61)
        Me.bt사원변경.Name = "bt사원변경"
        Me.bt사원변경.Size = New System.Drawing.Size(73, 26)
        Me.bt사원변경.TabIndex = 137
        Me.bt사원변경.Text = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(185, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = ""
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(12, 28)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(65, 25)
        Me.bt사원.TabIndex = 54
        Me.bt사원.Text = ""
        '
        'tb사원
        '
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(83, 31)
        Me.tb사원.Name = "tb사원"
        Me.tb사원.Size = New System.Drawing.Size(96, 21)
        Me.tb사원.TabIndex = 0
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.bt거래처변경)
        Me.gb거래처.Controls.Add(Me.Label3)
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Location = New System.Drawing.Point(12, 274)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(268, 103)
        Me.gb거래처.TabIndex = 139
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = ""
        '
        'bt거래처변경
        '
        Me.bt거래처변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처변경.Location = New System.Drawing.Point(168, 64)
        Me.bt거래처변경.Name = "bt거래처변경"
        Me.bt거래처변경.Size = New System.Drawing.Size(73, 26)
        Me.bt거래처변경.TabIndex = 137
        Me.bt거래처변경.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(202, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = ""
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(12, 28)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(82, 25)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = ""
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(100, 31)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(96, 21)
        Me.tb거래처.TabIndex = 0
        '
        'TioChangeDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 395)
        Me.Controls.Add(Me.gb거래처)
        Me.Controls.Add(Me.gb사원)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TioChangeDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb사원.ResumeLayout(False)
        Me.gb사원.PerformLayout()
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt날짜변경 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb사원 As System.Windows.Forms.GroupBox
    Friend WithEvents bt사원삭제 As System.Windows.Forms.Button
    Friend WithEvents bt사원변경 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents bt거래처변경 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt날짜복사 As System.Windows.Forms.Button
End Class
