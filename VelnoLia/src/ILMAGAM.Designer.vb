<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ILMAGAM
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbYear2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbMonth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 이 프로시저를 사용할 수 있습니다.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ILMAGAM))
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbMonth1 = New System.Windows.Forms.NumericUpDown
        Me.tbYear2 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth2 = New System.Windows.Forms.NumericUpDown
        Me.bt실행 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb안내 = New System.Windows.Forms.Label
        Me.bt초기화 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(16, 24)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(64, 26)
        Me.tbYear1.TabIndex = 26
        Me.tbYear1.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbYear1)
        Me.GroupBox1.Controls.Add(Me.tbMonth1)
        Me.GroupBox1.Controls.Add(Me.tbYear2)
        Me.GroupBox1.Controls.Add(Me.tbMonth2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "실행 기간을 설정하십시요"
        Me.GroupBox1.UseCompatibleTextRendering = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "~"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'tbMonth1
        '
        Me.tbMonth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth1.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth1.Name = "tbMonth1"
        Me.tbMonth1.ReadOnly = True
        Me.tbMonth1.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth1.TabIndex = 29
        Me.tbMonth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear2
        '
        Me.tbYear2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear2.Location = New System.Drawing.Point(152, 24)
        Me.tbYear2.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear2.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear2.Name = "tbYear2"
        Me.tbYear2.ReadOnly = True
        Me.tbYear2.Size = New System.Drawing.Size(64, 26)
        Me.tbYear2.TabIndex = 28
        Me.tbYear2.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth2
        '
        Me.tbMonth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth2.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth2.Name = "tbMonth2"
        Me.tbMonth2.ReadOnly = True
        Me.tbMonth2.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth2.TabIndex = 30
        Me.tbMonth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'bt실행
        '
        Me.bt실행.Location = New System.Drawing.Point(296, 15)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(88, 40)
        Me.bt실행.TabIndex = 28
        Me.bt실행.Text = "장부마감"
        Me.bt실행.UseCompatibleTextRendering = True
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(296, 59)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 29
        Me.bt취소.Text = "취 소"
        Me.bt취소.UseCompatibleTextRendering = True
        '
        'lbPer
        '
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(336, 159)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 34
        Me.lbPer.Text = "0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbPer.UseCompatibleTextRendering = True
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 151)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(320, 23)
        Me.PBar1.TabIndex = 33
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lb안내
        '
        Me.lb안내.ForeColor = System.Drawing.Color.Blue
        Me.lb안내.Location = New System.Drawing.Point(8, 91)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(282, 39)
        Me.lb안내.TabIndex = 35
        Me.lb안내.Text = resources.GetString("lb안내.Text")
        Me.lb안내.UseCompatibleTextRendering = True
        '
        'bt초기화
        '
        Me.bt초기화.Location = New System.Drawing.Point(296, 122)
        Me.bt초기화.Name = "bt초기화"
        Me.bt초기화.Size = New System.Drawing.Size(86, 23)
        Me.bt초기화.TabIndex = 36
        Me.bt초기화.Text = "장부 초기화"
        Me.bt초기화.UseVisualStyleBackColor = True
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ILMAGAM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(394, 183)
        Me.Controls.Add(Me.bt초기화)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ILMAGAM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "장부마감"
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents bt초기화 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer

End Class
