<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemBatch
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
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb바꾸기 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb찾아서 = New System.Windows.Forms.TextBox
        Me.cb처리대상 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt실행 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(21, 120)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 18)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "바꾸기"
        '
        'tb바꾸기
        '
        Me.tb바꾸기.Location = New System.Drawing.Point(74, 115)
        Me.tb바꾸기.Name = "tb바꾸기"
        Me.tb바꾸기.Size = New System.Drawing.Size(290, 21)
        Me.tb바꾸기.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 18)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "찾아서"
        '
        'tb찾아서
        '
        Me.tb찾아서.Location = New System.Drawing.Point(74, 76)
        Me.tb찾아서.Name = "tb찾아서"
        Me.tb찾아서.Size = New System.Drawing.Size(290, 21)
        Me.tb찾아서.TabIndex = 1
        '
        'cb처리대상
        '
        Me.cb처리대상.FormattingEnabled = True
        Me.cb처리대상.Items.AddRange(New Object() {"상품명"})
        Me.cb처리대상.Location = New System.Drawing.Point(74, 24)
        Me.cb처리대상.Name = "cb처리대상"
        Me.cb처리대상.Size = New System.Drawing.Size(156, 20)
        Me.cb처리대상.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 18)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "바꿀 곳"
        '
        'bt실행
        '
        Me.bt실행.Location = New System.Drawing.Point(113, 163)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(154, 40)
        Me.bt실행.TabIndex = 3
        Me.bt실행.Text = "실행"
        '
        'ItemBatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(391, 227)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb처리대상)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb찾아서)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tb바꾸기)
        Me.Name = "ItemBatch"
        Me.Text = "품목일괄변경"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tb바꾸기 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb찾아서 As System.Windows.Forms.TextBox
    Friend WithEvents cb처리대상 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt실행 As System.Windows.Forms.Button
End Class
