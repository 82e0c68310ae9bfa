<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ddateSOS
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
        If DEV Then
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ddateSOS))
            Me.lb동의안내 = New System.Windows.Forms.Label
            Me.bt긴급인증실시 = New System.Windows.Forms.Button
            Me.Label1 = New System.Windows.Forms.Label
            Me.lb인증요청번호 = New System.Windows.Forms.Label
            Me.Label2 = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.tb인증키 = New System.Windows.Forms.TextBox
            Me.Label4 = New System.Windows.Forms.Label
            Me.btPC이전설치 = New System.Windows.Forms.Button
            Me.tb제품번호3 = New System.Windows.Forms.TextBox
            Me.tb제품번호2 = New System.Windows.Forms.TextBox
            Me.tb제품번호1 = New System.Windows.Forms.TextBox
            Me.Label6 = New System.Windows.Forms.Label
            Me.TabControl1 = New System.Windows.Forms.TabControl
            Me.TabPage1 = New System.Windows.Forms.TabPage
            Me.Button2 = New System.Windows.Forms.Button
            Me.Button1 = New System.Windows.Forms.Button
            Me.TabPage2 = New System.Windows.Forms.TabPage
            Me.TabPage3 = New System.Windows.Forms.TabPage
            Me.bt검색법도움말 = New System.Windows.Forms.Button
            Me.TabControl1.SuspendLayout()
            Me.TabPage1.SuspendLayout()
            Me.TabPage2.SuspendLayout()
            Me.TabPage3.SuspendLayout()
            Me.SuspendLayout()
            '
            'lb동의안내
            '
            Me.lb동의안내.AutoSize = True
            Me.lb동의안내.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb동의안내.ForeColor = System.Drawing.Color.Blue
            Me.lb동의안내.Location = New System.Drawing.Point(19, 24)
            Me.lb동의안내.Name = "lb동의안내"
            Me.lb동의안내.Size = New System.Drawing.Size(366, 12)
            Me.lb동의안내.TabIndex = 1
            Me.lb동의안내.Text = "품질향상본부에서는 아래 인증요청번호에 맞는 비밀번호를 긴급탐파일로 제공합니다."
            '
            'bt긴급인증실시
            '
            Me.bt긴급인증실시.Location = New System.Drawing.Point(338, 148)
            Me.bt긴급인증실시.Name = "bt긴급인증실시"
            Me.bt긴급인증실시.Size = New System.Drawing.Size(113, 38)
            Me.bt긴급인증실시.TabIndex = 4
            Me.bt긴급인증실시.Text = "임시인증 실시"
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label1.ForeColor = System.Drawing.Color.Blue
            Me.Label1.Location = New System.Drawing.Point(19, 46)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(145, 12)
            Me.Label1.TabIndex = 5
            Me.Label1.Text = "인증요청번호(Serial No.)"
            '
            'lb인증요청번호
            '
            Me.lb인증요청번호.AutoSize = True
            Me.lb인증요청번호.Font = New System.Drawing.Font(MainUt.KorFont, 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb인증요청번호.ForeColor = System.Drawing.Color.Red
            Me.lb인증요청번호.Location = New System.Drawing.Point(17, 71)
            Me.lb인증요청번호.Name = "lb인증요청번호"
            Me.lb인증요청번호.Size = New System.Drawing.Size(84, 21)
            Me.lb인증요청번호.TabIndex = 6
            Me.lb인증요청번호.Text = "1234567"
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label2.ForeColor = System.Drawing.Color.Blue
            Me.Label2.Location = New System.Drawing.Point(18, 108)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(317, 12)
            Me.Label2.TabIndex = 7
            Me.Label2.Text = "인증요청번호에 맞는 임시인증번호를 아래칸에 입력하시오."
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label3.ForeColor = System.Drawing.Color.Blue
            Me.Label3.Location = New System.Drawing.Point(19, 131)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(137, 12)
            Me.Label3.TabIndex = 8
            Me.Label3.Text = "임시인증번호(파일명)"
            '
            'tb인증키
            '
            Me.tb인증키.Font = New System.Drawing.Font(MainUt.KorFont, 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.tb인증키.Location = New System.Drawing.Point(19, 157)
            Me.tb인증키.Name = "tb인증키"
            Me.tb인증키.Size = New System.Drawing.Size(145, 29)
            Me.tb인증키.TabIndex = 0
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label4.Location = New System.Drawing.Point(199, 79)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(171, 12)
            Me.Label4.TabIndex = 9
            Me.Label4.Text = "끝에 0이 있는것은 제외하시오"
            '
            'btPC이전설치
            '
            Me.btPC이전설치.Location = New System.Drawing.Point(346, 92)
            Me.btPC이전설치.Name = "btPC이전설치"
            Me.btPC이전설치.Size = New System.Drawing.Size(113, 38)
            Me.btPC이전설치.TabIndex = 11
            Me.btPC이전설치.Text = "PC이전 설치"
            '
            'tb제품번호3
            '
            Me.tb제품번호3.Font = New System.Drawing.Font(MainUt.KorFont, 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.tb제품번호3.Location = New System.Drawing.Point(195, 99)
            Me.tb제품번호3.Name = "tb제품번호3"
            Me.tb제품번호3.Size = New System.Drawing.Size(47, 25)
            Me.tb제품번호3.TabIndex = 2
            '
            'tb제품번호2
            '
            Me.tb제품번호2.Font = New System.Drawing.Font(MainUt.KorFont, 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.tb제품번호2.Location = New System.Drawing.Point(139, 99)
            Me.tb제품번호2.Name = "tb제품번호2"
            Me.tb제품번호2.Size = New System.Drawing.Size(47, 25)
            Me.tb제품번호2.TabIndex = 1
            '
            'tb제품번호1
            '
            Me.tb제품번호1.Font = New System.Drawing.Font(MainUt.KorFont, 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.tb제품번호1.Location = New System.Drawing.Point(85, 99)
            Me.tb제품번호1.Name = "tb제품번호1"
            Me.tb제품번호1.Size = New System.Drawing.Size(47, 25)
            Me.tb제품번호1.TabIndex = 0
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.Font = New System.Drawing.Font(MainUt.KorFont, 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.Label6.ForeColor = System.Drawing.Color.Blue
            Me.Label6.Location = New System.Drawing.Point(28, 105)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(57, 12)
            Me.Label6.TabIndex = 10
            Me.Label6.Text = "제품번호"
            '
            'TabControl1
            '
            Me.TabControl1.Controls.Add(Me.TabPage1)
            Me.TabControl1.Controls.Add(Me.TabPage2)
            Me.TabControl1.Controls.Add(Me.TabPage3)
            Me.TabControl1.Location = New System.Drawing.Point(12, 4)
            Me.TabControl1.Name = "TabControl1"
            Me.TabControl1.SelectedIndex = 0
            Me.TabControl1.Size = New System.Drawing.Size(571, 274)
            Me.TabControl1.TabIndex = 12
            '
            'TabPage1
            '
            Me.TabPage1.Controls.Add(Me.bt검색법도움말)
            Me.TabPage1.Controls.Add(Me.Button2)
            Me.TabPage1.Controls.Add(Me.Button1)
            Me.TabPage1.Location = New System.Drawing.Point(4, 22)
            Me.TabPage1.Name = "TabPage1"
            Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
            Me.TabPage1.Size = New System.Drawing.Size(563, 248)
            Me.TabPage1.TabIndex = 0
            Me.TabPage1.Text = "임시오픈"
            Me.TabPage1.UseVisualStyleBackColor = True
            '
            'Button2
            '
            Me.Button2.Location = New System.Drawing.Point(210, 132)
            Me.Button2.Name = "Button2"
            Me.Button2.Size = New System.Drawing.Size(145, 38)
            Me.Button2.TabIndex = 12
            Me.Button2.Text = "지금 요청"
            '
            'Button1
            '
            Me.Button1.Location = New System.Drawing.Point(210, 67)
            Me.Button1.Name = "Button1"
            Me.Button1.Size = New System.Drawing.Size(145, 38)
            Me.Button1.TabIndex = 5
            Me.Button1.Text = "지금 긴급요청"
            '
            'TabPage2
            '
            Me.TabPage2.Controls.Add(Me.Label1)
            Me.TabPage2.Controls.Add(Me.Label4)
            Me.TabPage2.Controls.Add(Me.Label2)
            Me.TabPage2.Controls.Add(Me.lb동의안내)
            Me.TabPage2.Controls.Add(Me.lb인증요청번호)
            Me.TabPage2.Controls.Add(Me.tb인증키)
            Me.TabPage2.Controls.Add(Me.Label3)
            Me.TabPage2.Controls.Add(Me.bt긴급인증실시)
            Me.TabPage2.Location = New System.Drawing.Point(4, 22)
            Me.TabPage2.Name = "TabPage2"
            Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
            Me.TabPage2.Size = New System.Drawing.Size(563, 248)
            Me.TabPage2.TabIndex = 1
            Me.TabPage2.Text = "임시인증 실시"
            Me.TabPage2.UseVisualStyleBackColor = True
            '
            'TabPage3
            '
            Me.TabPage3.Controls.Add(Me.btPC이전설치)
            Me.TabPage3.Controls.Add(Me.tb제품번호2)
            Me.TabPage3.Controls.Add(Me.tb제품번호3)
            Me.TabPage3.Controls.Add(Me.Label6)
            Me.TabPage3.Controls.Add(Me.tb제품번호1)
            Me.TabPage3.Location = New System.Drawing.Point(4, 22)
            Me.TabPage3.Name = "TabPage3"
            Me.TabPage3.Size = New System.Drawing.Size(563, 248)
            Me.TabPage3.TabIndex = 2
            Me.TabPage3.Text = "정품인증 실시"
            Me.TabPage3.UseVisualStyleBackColor = True
            '
            'bt검색법도움말
            '
            Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
            Me.bt검색법도움말.Cursor = System.Windows.Forms.Cursors.Hand
            Me.bt검색법도움말.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
            Me.bt검색법도움말.FlatAppearance.BorderSize = 0
            Me.bt검색법도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.bt검색법도움말.Image = CType(resources.GetObject("bt검색법도움말.Image"), System.Drawing.Image)
            Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
            Me.bt검색법도움말.Location = New System.Drawing.Point(361, 74)
            Me.bt검색법도움말.Name = "bt검색법도움말"
            Me.bt검색법도움말.Size = New System.Drawing.Size(26, 24)
            Me.bt검색법도움말.TabIndex = 161
            Me.bt검색법도움말.TabStop = False
            Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.bt검색법도움말.UseVisualStyleBackColor = False
            '
            'ddateSOS
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(595, 340)
            Me.Controls.Add(Me.TabControl1)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "ddateSOS"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "소프트웨어 1년사용기간 만료"
            Me.TabControl1.ResumeLayout(False)
            Me.TabPage1.ResumeLayout(False)
            Me.TabPage2.ResumeLayout(False)
            Me.TabPage2.PerformLayout()
            Me.TabPage3.ResumeLayout(False)
            Me.TabPage3.PerformLayout()
            Me.ResumeLayout(False)
        End If
    End Sub
    Friend WithEvents lb동의안내 As System.Windows.Forms.Label
    Friend WithEvents bt긴급인증실시 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb인증요청번호 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb인증키 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb제품번호3 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호2 As System.Windows.Forms.TextBox
    Friend WithEvents tb제품번호1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btPC이전설치 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents bt검색법도움말 As System.Windows.Forms.Button
End Class
