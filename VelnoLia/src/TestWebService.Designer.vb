<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestWebService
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
    '코드 편집기는 사용하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TestWebService))
        Me.btWEBID = New System.Windows.Forms.Button
        Me.tbWEBID = New System.Windows.Forms.TextBox
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.tb아이디 = New System.Windows.Forms.TextBox
        Me.bt접속키요청 = New System.Windows.Forms.Button
        Me.bt패스워드 = New System.Windows.Forms.Button
        Me.bt아이디 = New System.Windows.Forms.Button
        Me.tb접속키 = New System.Windows.Forms.TextBox
        Me.tb거래처등록SQL = New System.Windows.Forms.TextBox
        Me.bt거래처등록SQL = New System.Windows.Forms.Button
        Me.tb거래처관리코드 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt거래처수정SQL = New System.Windows.Forms.Button
        Me.bt거래처삭제 = New System.Windows.Forms.Button
        Me.bt품목삭제 = New System.Windows.Forms.Button
        Me.bt품목수정SQL = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb품목관리코드 = New System.Windows.Forms.TextBox
        Me.bt품목등록SQL = New System.Windows.Forms.Button
        Me.tb품목등록SQL = New System.Windows.Forms.TextBox
        Me.lb거래처처리결과 = New System.Windows.Forms.Label
        Me.lb품목처리결과 = New System.Windows.Forms.Label
        Me.bt검색법도움말 = New System.Windows.Forms.Button
        Me.gb직원용 = New System.Windows.Forms.GroupBox
        Me.bt서비스체크 = New System.Windows.Forms.Button
        Me.lb서비스체크 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.gb직원용.SuspendLayout()
        Me.SuspendLayout()
        '
        'btWEBID
        '
        Me.btWEBID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btWEBID.BackColor = System.Drawing.Color.Black
        Me.btWEBID.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.btWEBID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btWEBID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btWEBID.Location = New System.Drawing.Point(16, 18)
        Me.btWEBID.Name = "btWEBID"
        Me.btWEBID.Size = New System.Drawing.Size(64, 23)
        Me.btWEBID.TabIndex = 42
        Me.btWEBID.TabStop = False
        Me.btWEBID.Text = "웹아이디"
        Me.btWEBID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btWEBID.UseVisualStyleBackColor = False
        '
        'tbWEBID
        '
        Me.tbWEBID.Location = New System.Drawing.Point(86, 18)
        Me.tbWEBID.Name = "tbWEBID"
        Me.tbWEBID.Size = New System.Drawing.Size(81, 21)
        Me.tbWEBID.TabIndex = 35
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(409, 18)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(81, 21)
        Me.tb패스워드.TabIndex = 37
        '
        'tb아이디
        '
        Me.tb아이디.Location = New System.Drawing.Point(247, 18)
        Me.tb아이디.Name = "tb아이디"
        Me.tb아이디.Size = New System.Drawing.Size(81, 21)
        Me.tb아이디.TabIndex = 36
        '
        'bt접속키요청
        '
        Me.bt접속키요청.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt접속키요청.BackColor = System.Drawing.Color.Black
        Me.bt접속키요청.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt접속키요청.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt접속키요청.ForeColor = System.Drawing.Color.Yellow
        Me.bt접속키요청.Location = New System.Drawing.Point(501, 13)
        Me.bt접속키요청.Name = "bt접속키요청"
        Me.bt접속키요청.Size = New System.Drawing.Size(80, 32)
        Me.bt접속키요청.TabIndex = 38
        Me.bt접속키요청.Text = "접속키요청"
        Me.bt접속키요청.UseVisualStyleBackColor = False
        '
        'bt패스워드
        '
        Me.bt패스워드.AutoSize = True
        Me.bt패스워드.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt패스워드.BackColor = System.Drawing.Color.Black
        Me.bt패스워드.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드.Location = New System.Drawing.Point(338, 18)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(65, 24)
        Me.bt패스워드.TabIndex = 41
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = "패스워드"
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt아이디.BackColor = System.Drawing.Color.Black
        Me.bt아이디.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt아이디.Location = New System.Drawing.Point(177, 18)
        Me.bt아이디.Name = "bt아이디"
        Me.bt아이디.Size = New System.Drawing.Size(64, 23)
        Me.bt아이디.TabIndex = 40
        Me.bt아이디.TabStop = False
        Me.bt아이디.Text = "아이디"
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'tb접속키
        '
        Me.tb접속키.Location = New System.Drawing.Point(12, 12)
        Me.tb접속키.Name = "tb접속키"
        Me.tb접속키.Size = New System.Drawing.Size(419, 21)
        Me.tb접속키.TabIndex = 43
        '
        'tb거래처등록SQL
        '
        Me.tb거래처등록SQL.Location = New System.Drawing.Point(12, 59)
        Me.tb거래처등록SQL.Multiline = True
        Me.tb거래처등록SQL.Name = "tb거래처등록SQL"
        Me.tb거래처등록SQL.Size = New System.Drawing.Size(477, 135)
        Me.tb거래처등록SQL.TabIndex = 44
        '
        'bt거래처등록SQL
        '
        Me.bt거래처등록SQL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt거래처등록SQL.BackColor = System.Drawing.Color.Black
        Me.bt거래처등록SQL.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt거래처등록SQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처등록SQL.ForeColor = System.Drawing.Color.Yellow
        Me.bt거래처등록SQL.Location = New System.Drawing.Point(493, 112)
        Me.bt거래처등록SQL.Name = "bt거래처등록SQL"
        Me.bt거래처등록SQL.Size = New System.Drawing.Size(114, 39)
        Me.bt거래처등록SQL.TabIndex = 45
        Me.bt거래처등록SQL.Text = "거래처등록 SQL전송"
        Me.bt거래처등록SQL.UseVisualStyleBackColor = False
        '
        'tb거래처관리코드
        '
        Me.tb거래처관리코드.Location = New System.Drawing.Point(493, 85)
        Me.tb거래처관리코드.Name = "tb거래처관리코드"
        Me.tb거래처관리코드.Size = New System.Drawing.Size(114, 21)
        Me.tb거래처관리코드.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(495, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "거래처코드"
        '
        'bt거래처수정SQL
        '
        Me.bt거래처수정SQL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt거래처수정SQL.BackColor = System.Drawing.Color.Black
        Me.bt거래처수정SQL.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt거래처수정SQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처수정SQL.ForeColor = System.Drawing.Color.Yellow
        Me.bt거래처수정SQL.Location = New System.Drawing.Point(493, 155)
        Me.bt거래처수정SQL.Name = "bt거래처수정SQL"
        Me.bt거래처수정SQL.Size = New System.Drawing.Size(114, 39)
        Me.bt거래처수정SQL.TabIndex = 48
        Me.bt거래처수정SQL.Text = "거래처수정 SQL전송"
        Me.bt거래처수정SQL.UseVisualStyleBackColor = False
        '
        'bt거래처삭제
        '
        Me.bt거래처삭제.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt거래처삭제.BackColor = System.Drawing.Color.Black
        Me.bt거래처삭제.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt거래처삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처삭제.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt거래처삭제.Location = New System.Drawing.Point(554, 59)
        Me.bt거래처삭제.Name = "bt거래처삭제"
        Me.bt거래처삭제.Size = New System.Drawing.Size(52, 23)
        Me.bt거래처삭제.TabIndex = 49
        Me.bt거래처삭제.TabStop = False
        Me.bt거래처삭제.Text = "삭제"
        Me.bt거래처삭제.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt거래처삭제.UseVisualStyleBackColor = False
        '
        'bt품목삭제
        '
        Me.bt품목삭제.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt품목삭제.BackColor = System.Drawing.Color.Black
        Me.bt품목삭제.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt품목삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목삭제.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt품목삭제.Location = New System.Drawing.Point(554, 219)
        Me.bt품목삭제.Name = "bt품목삭제"
        Me.bt품목삭제.Size = New System.Drawing.Size(52, 23)
        Me.bt품목삭제.TabIndex = 56
        Me.bt품목삭제.TabStop = False
        Me.bt품목삭제.Text = "삭제"
        Me.bt품목삭제.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt품목삭제.UseVisualStyleBackColor = False
        '
        'bt품목수정SQL
        '
        Me.bt품목수정SQL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt품목수정SQL.BackColor = System.Drawing.Color.Black
        Me.bt품목수정SQL.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt품목수정SQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목수정SQL.ForeColor = System.Drawing.Color.Yellow
        Me.bt품목수정SQL.Location = New System.Drawing.Point(493, 315)
        Me.bt품목수정SQL.Name = "bt품목수정SQL"
        Me.bt품목수정SQL.Size = New System.Drawing.Size(114, 39)
        Me.bt품목수정SQL.TabIndex = 55
        Me.bt품목수정SQL.Text = "품목수정 SQL전송"
        Me.bt품목수정SQL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(495, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "품목코드"
        '
        'tb품목관리코드
        '
        Me.tb품목관리코드.Location = New System.Drawing.Point(493, 245)
        Me.tb품목관리코드.Name = "tb품목관리코드"
        Me.tb품목관리코드.Size = New System.Drawing.Size(114, 21)
        Me.tb품목관리코드.TabIndex = 53
        '
        'bt품목등록SQL
        '
        Me.bt품목등록SQL.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt품목등록SQL.BackColor = System.Drawing.Color.Black
        Me.bt품목등록SQL.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt품목등록SQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목등록SQL.ForeColor = System.Drawing.Color.Yellow
        Me.bt품목등록SQL.Location = New System.Drawing.Point(493, 272)
        Me.bt품목등록SQL.Name = "bt품목등록SQL"
        Me.bt품목등록SQL.Size = New System.Drawing.Size(114, 39)
        Me.bt품목등록SQL.TabIndex = 52
        Me.bt품목등록SQL.Text = "품목등록 SQL전송"
        Me.bt품목등록SQL.UseVisualStyleBackColor = False
        '
        'tb품목등록SQL
        '
        Me.tb품목등록SQL.Location = New System.Drawing.Point(12, 219)
        Me.tb품목등록SQL.Multiline = True
        Me.tb품목등록SQL.Name = "tb품목등록SQL"
        Me.tb품목등록SQL.Size = New System.Drawing.Size(477, 135)
        Me.tb품목등록SQL.TabIndex = 51
        '
        'lb거래처처리결과
        '
        Me.lb거래처처리결과.AutoSize = True
        Me.lb거래처처리결과.Location = New System.Drawing.Point(14, 197)
        Me.lb거래처처리결과.Name = "lb거래처처리결과"
        Me.lb거래처처리결과.Size = New System.Drawing.Size(53, 12)
        Me.lb거래처처리결과.TabIndex = 57
        Me.lb거래처처리결과.Text = "처리결과"
        '
        'lb품목처리결과
        '
        Me.lb품목처리결과.AutoSize = True
        Me.lb품목처리결과.Location = New System.Drawing.Point(14, 357)
        Me.lb품목처리결과.Name = "lb품목처리결과"
        Me.lb품목처리결과.Size = New System.Drawing.Size(53, 12)
        Me.lb품목처리결과.TabIndex = 58
        Me.lb품목처리결과.Text = "처리결과"
        '
        'bt검색법도움말
        '
        Me.bt검색법도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt검색법도움말.Image = CType(resources.GetObject("bt검색법도움말.Image"), System.Drawing.Image)
        Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt검색법도움말.Location = New System.Drawing.Point(594, 10)
        Me.bt검색법도움말.Name = "bt검색법도움말"
        Me.bt검색법도움말.Size = New System.Drawing.Size(26, 24)
        Me.bt검색법도움말.TabIndex = 161
        Me.bt검색법도움말.TabStop = False
        Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색법도움말.UseVisualStyleBackColor = False
        '
        'gb직원용
        '
        Me.gb직원용.Controls.Add(Me.btWEBID)
        Me.gb직원용.Controls.Add(Me.bt아이디)
        Me.gb직원용.Controls.Add(Me.bt패스워드)
        Me.gb직원용.Controls.Add(Me.bt접속키요청)
        Me.gb직원용.Controls.Add(Me.tb아이디)
        Me.gb직원용.Controls.Add(Me.tb패스워드)
        Me.gb직원용.Controls.Add(Me.tbWEBID)
        Me.gb직원용.Location = New System.Drawing.Point(16, 377)
        Me.gb직원용.Name = "gb직원용"
        Me.gb직원용.Size = New System.Drawing.Size(613, 48)
        Me.gb직원용.TabIndex = 163
        Me.gb직원용.TabStop = False
        Me.gb직원용.Text = "DALVOBEX WEB ID"
        '
        'bt서비스체크
        '
        Me.bt서비스체크.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt서비스체크.BackColor = System.Drawing.Color.Black
        Me.bt서비스체크.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt서비스체크.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt서비스체크.ForeColor = System.Drawing.Color.Yellow
        Me.bt서비스체크.Location = New System.Drawing.Point(493, 9)
        Me.bt서비스체크.Name = "bt서비스체크"
        Me.bt서비스체크.Size = New System.Drawing.Size(93, 36)
        Me.bt서비스체크.TabIndex = 164
        Me.bt서비스체크.Text = "서비스체크"
        Me.bt서비스체크.UseVisualStyleBackColor = False
        '
        'lb서비스체크
        '
        Me.lb서비스체크.AutoSize = True
        Me.lb서비스체크.Location = New System.Drawing.Point(14, 36)
        Me.lb서비스체크.Name = "lb서비스체크"
        Me.lb서비스체크.Size = New System.Drawing.Size(53, 12)
        Me.lb서비스체크.TabIndex = 165
        Me.lb서비스체크.Text = "처리결과"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(434, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "패스워드"
        '
        'TestWebService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 460)
        Me.Controls.Add(Me.bt검색법도움말)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lb서비스체크)
        Me.Controls.Add(Me.bt서비스체크)
        Me.Controls.Add(Me.gb직원용)
        Me.Controls.Add(Me.lb품목처리결과)
        Me.Controls.Add(Me.lb거래처처리결과)
        Me.Controls.Add(Me.bt품목삭제)
        Me.Controls.Add(Me.bt품목수정SQL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb품목관리코드)
        Me.Controls.Add(Me.bt품목등록SQL)
        Me.Controls.Add(Me.tb품목등록SQL)
        Me.Controls.Add(Me.bt거래처삭제)
        Me.Controls.Add(Me.bt거래처수정SQL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb거래처관리코드)
        Me.Controls.Add(Me.bt거래처등록SQL)
        Me.Controls.Add(Me.tb거래처등록SQL)
        Me.Controls.Add(Me.tb접속키)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "TestWebService"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "웹서비스 테스트"
        Me.gb직원용.ResumeLayout(False)
        Me.gb직원용.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btWEBID As System.Windows.Forms.Button
    Friend WithEvents tbWEBID As System.Windows.Forms.TextBox
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents tb아이디 As System.Windows.Forms.TextBox
    Friend WithEvents bt접속키요청 As System.Windows.Forms.Button
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents bt아이디 As System.Windows.Forms.Button
    Friend WithEvents tb접속키 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처등록SQL As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처등록SQL As System.Windows.Forms.Button
    Friend WithEvents tb거래처관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt거래처수정SQL As System.Windows.Forms.Button
    Friend WithEvents bt거래처삭제 As System.Windows.Forms.Button
    Friend WithEvents bt품목삭제 As System.Windows.Forms.Button
    Friend WithEvents bt품목수정SQL As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb품목관리코드 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목등록SQL As System.Windows.Forms.Button
    Friend WithEvents tb품목등록SQL As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처처리결과 As System.Windows.Forms.Label
    Friend WithEvents lb품목처리결과 As System.Windows.Forms.Label
    Friend WithEvents bt검색법도움말 As System.Windows.Forms.Button
    Friend WithEvents gb직원용 As System.Windows.Forms.GroupBox
    Friend WithEvents bt서비스체크 As System.Windows.Forms.Button
    Friend WithEvents lb서비스체크 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
