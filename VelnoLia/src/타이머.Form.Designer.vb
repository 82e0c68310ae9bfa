<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 타이머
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
        Me.components = New System.ComponentModel.Container()
        Me.tb분 = New System.Windows.Forms.TextBox()
        Me.bt시작 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb타이머 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'tb분
        '
        Me.tb분.Location = New System.Drawing.Point(35, 24)
        Me.tb분.Name = "tb분"
        Me.tb분.Size = New System.Drawing.Size(100, 21)
        Me.tb분.TabIndex = 0
        Me.tb분.Text = "30"
        '
        'bt시작
        '
        Me.bt시작.Location = New System.Drawing.Point(87, 171)
        Me.bt시작.Name = "bt시작"
        Me.bt시작.Size = New System.Drawing.Size(120, 43)
        Me.bt시작.TabIndex = 1
        Me.bt시작.Text = "시작"
        Me.bt시작.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(138, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "분"
        '
        'lb타이머
        '
        Me.lb타이머.AutoSize = True
        Me.lb타이머.Location = New System.Drawing.Point(138, 145)
        Me.lb타이머.Name = "lb타이머"
        Me.lb타이머.Size = New System.Drawing.Size(11, 12)
        Me.lb타이머.TabIndex = 3
        Me.lb타이머.Text = "0"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        '타이머
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.lb타이머)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt시작)
        Me.Controls.Add(Me.tb분)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "타이머"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "타이머"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb분 As System.Windows.Forms.TextBox
    Friend WithEvents bt시작 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb타이머 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
