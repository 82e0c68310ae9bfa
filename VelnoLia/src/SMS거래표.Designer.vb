Imports VelnoLia.clsCrypt
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS거래표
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
        If clsCrypt.get_Key(17472) Then
            Me.lb요금안내 = New System.Windows.Forms.Label
            Me.bt발송 = New System.Windows.Forms.Button
            Me.tb제목 = New System.Windows.Forms.TextBox
            Me.tb내용 = New System.Windows.Forms.TextBox
            Me.Label2 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.lb안내 = New System.Windows.Forms.Label
            Me.Label4 = New System.Windows.Forms.Label
            Me.tb휴대폰 = New System.Windows.Forms.TextBox
            Me.lb안내2 = New System.Windows.Forms.Label
            Me.SuspendLayout()
            '
            'lb요금안내
            '
            Me.lb요금안내.AutoSize = True
            Me.lb요금안내.ForeColor = System.Drawing.Color.Blue
            Me.lb요금안내.Location = New System.Drawing.Point(21, 16)
            Me.lb요금안내.Name = rm.GetString("Custom13")
            Me.lb요금안내.Size = New System.Drawing.Size(189, 12)
            Me.lb요금안내.TabIndex = 0
            Me.lb요금안내.Text = rm.GetString("Custom14")
            '
            'bt발송
            '
            Me.bt발송.Font = New System.Drawing.Font(rm.GetString("Custom15"), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.bt발송.Location = New System.Drawing.Point(249, 326)
            Me.bt발송.Name = rm.GetString("Custom16")
            Me.bt발송.Size = New System.Drawing.Size(115, 34)
            Me.bt발송.TabIndex = 1
            Me.bt발송.Text = rm.GetString("Custom17")
            Me.bt발송.UseVisualStyleBackColor = True
            '
            'tb제목
            '
            Me.tb제목.Location = New System.Drawing.Point(73, 125)
            Me.tb제목.Multiline = True
            Me.tb제목.Name = rm.GetString("Custom18")
            Me.tb제목.Size = New System.Drawing.Size(291, 21)
            Me.tb제목.TabIndex = 2
            '
            'tb내용
            '
            Me.tb내용.Location = New System.Drawing.Point(73, 158)
            Me.tb내용.Multiline = True
            Me.tb내용.Name = rm.GetString("Custom19")
            Me.tb내용.Size = New System.Drawing.Size(291, 152)
            Me.tb내용.TabIndex = 3
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(21, 130)
            Me.Label2.Name = rm.GetString("Custom20")
            Me.Label2.Size = New System.Drawing.Size(29, 12)
            Me.Label2.TabIndex = 4
            Me.Label2.Text = rm.GetString("Custom21")
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(21, 162)
            Me.Label3.Name = rm.GetString("Custom22")
            Me.Label3.Size = New System.Drawing.Size(29, 12)
            Me.Label3.TabIndex = 5
            Me.Label3.Text = rm.GetString("Custom23")
            '
            'lb안내
            '
            Me.lb안내.AutoSize = True
            Me.lb안내.ForeColor = System.Drawing.Color.Blue
            Me.lb안내.Location = New System.Drawing.Point(21, 37)
            Me.lb안내.Name = rm.GetString("Custom24")
            Me.lb안내.Size = New System.Drawing.Size(9, 12)
            Me.lb안내.TabIndex = 6
            Me.lb안내.Text = rm.GetString("Custom25")
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Location = New System.Drawing.Point(21, 97)
            Me.Label4.Name = rm.GetString("Custom26")
            Me.Label4.Size = New System.Drawing.Size(41, 12)
            Me.Label4.TabIndex = 8
            Me.Label4.Text = rm.GetString("Custom27")
            '
            'tb휴대폰
            '
            Me.tb휴대폰.Location = New System.Drawing.Point(73, 93)
            Me.tb휴대폰.Multiline = True
            Me.tb휴대폰.Name = rm.GetString("Custom28")
            Me.tb휴대폰.Size = New System.Drawing.Size(161, 21)
            Me.tb휴대폰.TabIndex = 7
            '
            'lb안내2
            '
            Me.lb안내2.AutoSize = True
            Me.lb안내2.ForeColor = System.Drawing.Color.Blue
            Me.lb안내2.Location = New System.Drawing.Point(21, 65)
            Me.lb안내2.Name = rm.GetString("Custom29")
            Me.lb안내2.Size = New System.Drawing.Size(9, 12)
            Me.lb안내2.TabIndex = 9
            Me.lb안내2.Text = rm.GetString("Custom30")
            '
            'SMS거래표
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(376, 378)
            Me.Controls.Add(Me.lb안내2)
            Me.Controls.Add(Me.Label4)
            Me.Controls.Add(Me.tb휴대폰)
            Me.Controls.Add(Me.lb안내)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.tb내용)
            Me.Controls.Add(Me.tb제목)
            Me.Controls.Add(Me.bt발송)
            Me.Controls.Add(Me.lb요금안내)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = rm.GetString("Custom31")
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = rm.GetString("Custom32")
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End If
    End Sub
    Friend WithEvents lb요금안내 As System.Windows.Forms.Label
    Friend WithEvents bt발송 As System.Windows.Forms.Button
    Friend WithEvents tb제목 As System.Windows.Forms.TextBox
    Friend WithEvents tb내용 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb휴대폰 As System.Windows.Forms.TextBox
    Friend WithEvents lb안내2 As System.Windows.Forms.Label
End Class
