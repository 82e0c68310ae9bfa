<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MacTest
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
    '코드 편집기를 사용해서는 안됩니다.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cktest1 = New System.Windows.Forms.CheckBox
        Me.cktest2 = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer시계동기화상태 = New System.Windows.Forms.Timer(Me.components)
        Me.lb시계동기화상태 = New System.Windows.Forms.Label
        Me.lb서버시계 = New System.Windows.Forms.Label
        Me.bt서버시계읽기 = New System.Windows.Forms.Button
        Me.bt직원업데이트 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(668, 283)
        Me.TextBox1.TabIndex = 0
        '
        'cktest1
        '
        Me.cktest1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cktest1.AutoSize = True
        Me.cktest1.Location = New System.Drawing.Point(232, 352)
        Me.cktest1.Name = "cktest1"
        Me.cktest1.Size = New System.Drawing.Size(50, 16)
        Me.cktest1.TabIndex = 1
        Me.cktest1.Text = "wxp"
        Me.cktest1.UseVisualStyleBackColor = True
        Me.cktest1.Visible = False
        '
        'cktest2
        '
        Me.cktest2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cktest2.AutoSize = True
        Me.cktest2.Location = New System.Drawing.Point(288, 352)
        Me.cktest2.Name = "cktest2"
        Me.cktest2.Size = New System.Drawing.Size(50, 16)
        Me.cktest2.TabIndex = 2
        Me.cktest2.Text = "ktec"
        Me.cktest2.UseVisualStyleBackColor = True
        Me.cktest2.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer시계동기화상태
        '
        Me.Timer시계동기화상태.Enabled = True
        Me.Timer시계동기화상태.Interval = 1000
        '
        'lb시계동기화상태
        '
        Me.lb시계동기화상태.AutoSize = True
        Me.lb시계동기화상태.Location = New System.Drawing.Point(10, 308)
        Me.lb시계동기화상태.Name = "lb시계동기화상태"
        Me.lb시계동기화상태.Size = New System.Drawing.Size(99, 12)
        Me.lb시계동기화상태.TabIndex = 3
        Me.lb시계동기화상태.Text = "시계동기화상태:"
        '
        'lb서버시계
        '
        Me.lb서버시계.AutoSize = True
        Me.lb서버시계.Location = New System.Drawing.Point(10, 329)
        Me.lb서버시계.Name = "lb서버시계"
        Me.lb서버시계.Size = New System.Drawing.Size(63, 12)
        Me.lb서버시계.TabIndex = 4
        Me.lb서버시계.Text = "서버시계"
        '
        'bt서버시계읽기
        '
        Me.bt서버시계읽기.Location = New System.Drawing.Point(11, 348)
        Me.bt서버시계읽기.Name = "bt서버시계읽기"
        Me.bt서버시계읽기.Size = New System.Drawing.Size(160, 23)
        Me.bt서버시계읽기.TabIndex = 5
        Me.bt서버시계읽기.Text = "서버시계읽기"
        Me.bt서버시계읽기.UseVisualStyleBackColor = True
        '
        'bt직원업데이트
        '
        Me.bt직원업데이트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt직원업데이트.Location = New System.Drawing.Point(615, 348)
        Me.bt직원업데이트.Name = "bt직원업데이트"
        Me.bt직원업데이트.Size = New System.Drawing.Size(65, 23)
        Me.bt직원업데이트.TabIndex = 6
        Me.bt직원업데이트.Text = "직원업데이트"
        Me.bt직원업데이트.UseVisualStyleBackColor = True
        '
        'MacTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 379)
        Me.Controls.Add(Me.bt직원업데이트)
        Me.Controls.Add(Me.bt서버시계읽기)
        Me.Controls.Add(Me.lb서버시계)
        Me.Controls.Add(Me.lb시계동기화상태)
        Me.Controls.Add(Me.cktest2)
        Me.Controls.Add(Me.cktest1)
        Me.Controls.Add(Me.TextBox1)
        Me.MaximizeBox = False
        Me.Name = "MacTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MacTest"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cktest1 As System.Windows.Forms.CheckBox
    Friend WithEvents cktest2 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer시계동기화상태 As System.Windows.Forms.Timer
    Friend WithEvents lb시계동기화상태 As System.Windows.Forms.Label
    Friend WithEvents lb서버시계 As System.Windows.Forms.Label
    Friend WithEvents bt서버시계읽기 As System.Windows.Forms.Button
    Friend WithEvents bt직원업데이트 As System.Windows.Forms.Button
End Class
