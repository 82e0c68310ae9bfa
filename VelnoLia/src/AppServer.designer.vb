<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AppServer
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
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
        Me.components = New System.ComponentModel.Container
        Me.tm_1min_홈피서버체크 = New System.Windows.Forms.Timer(Me.components)
        Me.lb앱서버체크84 = New System.Windows.Forms.Label
        Me.lb앱서버체크86 = New System.Windows.Forms.Label
        Me.lb앱서버체크87 = New System.Windows.Forms.Label
        Me.lb홈피서버체크 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tm_1min_홈피서버체크
        '
        Me.tm_1min_홈피서버체크.Enabled = True
        Me.tm_1min_홈피서버체크.Interval = 60000
        '
        'lb앱서버체크84
        '
        Me.lb앱서버체크84.AutoSize = True
        Me.lb앱서버체크84.ForeColor = System.Drawing.Color.Black
        Me.lb앱서버체크84.Location = New System.Drawing.Point(12, 75)
        Me.lb앱서버체크84.Name = "lb앱서버체크84"
        Me.lb앱서버체크84.Size = New System.Drawing.Size(77, 12)
        Me.lb앱서버체크84.TabIndex = 71
        Me.lb앱서버체크84.Text = "앱서버체크84"
        '
        'lb앱서버체크86
        '
        Me.lb앱서버체크86.AutoSize = True
        Me.lb앱서버체크86.ForeColor = System.Drawing.Color.Black
        Me.lb앱서버체크86.Location = New System.Drawing.Point(12, 107)
        Me.lb앱서버체크86.Name = "lb앱서버체크86"
        Me.lb앱서버체크86.Size = New System.Drawing.Size(77, 12)
        Me.lb앱서버체크86.TabIndex = 72
        Me.lb앱서버체크86.Text = "앱서버체크86"
        '
        'lb앱서버체크87
        '
        Me.lb앱서버체크87.AutoSize = True
        Me.lb앱서버체크87.ForeColor = System.Drawing.Color.Black
        Me.lb앱서버체크87.Location = New System.Drawing.Point(12, 139)
        Me.lb앱서버체크87.Name = "lb앱서버체크87"
        Me.lb앱서버체크87.Size = New System.Drawing.Size(77, 12)
        Me.lb앱서버체크87.TabIndex = 73
        Me.lb앱서버체크87.Text = "앱서버체크87"
        '
        'lb홈피서버체크
        '
        Me.lb홈피서버체크.AutoSize = True
        Me.lb홈피서버체크.ForeColor = System.Drawing.Color.Black
        Me.lb홈피서버체크.Location = New System.Drawing.Point(12, 25)
        Me.lb홈피서버체크.Name = "lb홈피서버체크"
        Me.lb홈피서버체크.Size = New System.Drawing.Size(77, 12)
        Me.lb홈피서버체크.TabIndex = 74
        Me.lb홈피서버체크.Text = "홈피서버체크"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 187)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 12)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "[GSPIDEST] - 1:33 [MANPIDEST] - 1:33"
        '
        'AppServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 208)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb홈피서버체크)
        Me.Controls.Add(Me.lb앱서버체크87)
        Me.Controls.Add(Me.lb앱서버체크86)
        Me.Controls.Add(Me.lb앱서버체크84)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AppServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "앱서버 체크 [4 min]"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tm_1min_홈피서버체크 As System.Windows.Forms.Timer
    Friend WithEvents lb앱서버체크84 As System.Windows.Forms.Label
    Friend WithEvents lb앱서버체크86 As System.Windows.Forms.Label
    Friend WithEvents lb앱서버체크87 As System.Windows.Forms.Label
    Friend WithEvents lb홈피서버체크 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
