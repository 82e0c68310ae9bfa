<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeskWebServiceDecode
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
        Me.tb원본 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb변환 = New System.Windows.Forms.TextBox
        Me.btFromBase64String변환 = New System.Windows.Forms.Button
        Me.btcUserKey변환 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tb원본
        '
        Me.tb원본.Location = New System.Drawing.Point(0, 26)
        Me.tb원본.Multiline = True
        Me.tb원본.Name = "tb원본"
        Me.tb원본.Size = New System.Drawing.Size(616, 125)
        Me.tb원본.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-2, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "원본"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(-2, 195)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "변환"
        '
        'tb변환
        '
        Me.tb변환.Location = New System.Drawing.Point(0, 210)
        Me.tb변환.Multiline = True
        Me.tb변환.Name = "tb변환"
        Me.tb변환.Size = New System.Drawing.Size(616, 125)
        Me.tb변환.TabIndex = 2
        '
        'btFromBase64String변환
        '
        Me.btFromBase64String변환.Location = New System.Drawing.Point(358, 157)
        Me.btFromBase64String변환.Name = "btFromBase64String변환"
        Me.btFromBase64String변환.Size = New System.Drawing.Size(149, 35)
        Me.btFromBase64String변환.TabIndex = 4
        Me.btFromBase64String변환.Text = "FromBase64String변환(ID/PWD)"
        Me.btFromBase64String변환.UseVisualStyleBackColor = True
        '
        'btcUserKey변환
        '
        Me.btcUserKey변환.Location = New System.Drawing.Point(166, 157)
        Me.btcUserKey변환.Name = "btcUserKey변환"
        Me.btcUserKey변환.Size = New System.Drawing.Size(149, 35)
        Me.btcUserKey변환.TabIndex = 5
        Me.btcUserKey변환.Text = "최종변환(btcUserKey)"
        Me.btcUserKey변환.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 380)
        Me.Controls.Add(Me.btcUserKey변환)
        Me.Controls.Add(Me.btFromBase64String변환)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb변환)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb원본)
        Me.Name = "Form2"
        Me.Text = "웹서비스 전송 데이터 디코드"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb원본 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb변환 As System.Windows.Forms.TextBox
    Friend WithEvents btFromBase64String변환 As System.Windows.Forms.Button
    Friend WithEvents btcUserKey변환 As System.Windows.Forms.Button
End Class
