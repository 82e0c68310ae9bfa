<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEMAIL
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEMAIL))
        Me.lb첨부파일안내 = New System.Windows.Forms.Label
        Me.tb내용 = New System.Windows.Forms.TextBox
        Me.tb받는To = New System.Windows.Forms.TextBox
        Me.tb보내는From = New System.Windows.Forms.TextBox
        Me.lb첨부파일 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt메일보내기 = New System.Windows.Forms.Button
        Me.bt파일첨부추가1 = New System.Windows.Forms.Button
        Me.tb제목 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pb첨부파일 = New System.Windows.Forms.PictureBox
        Me.lb일반회원 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lb받는메일 = New System.Windows.Forms.LinkLabel
        Me.rdPDF = New System.Windows.Forms.RadioButton
        Me.rd복수이미지파일 = New System.Windows.Forms.RadioButton
        Me.gb콤보교체용 = New System.Windows.Forms.GroupBox
        Me.cb부서담당호출 = New System.Windows.Forms.ComboBox
        Me.ck사용자SMTP = New System.Windows.Forms.CheckBox
        Me.gb사용자SMTP = New System.Windows.Forms.GroupBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkSSL = New System.Windows.Forms.CheckBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHost = New System.Windows.Forms.TextBox
        Me.CobHost = New System.Windows.Forms.ComboBox
        Me.ck파일첨부1 = New System.Windows.Forms.CheckBox
        Me.lb파일첨부추가경로1 = New System.Windows.Forms.Label
        Me.lb파일첨부추가경로2 = New System.Windows.Forms.Label
        Me.ck파일첨부2 = New System.Windows.Forms.CheckBox
        Me.bt파일첨부추가2 = New System.Windows.Forms.Button
        Me.lb파일첨부추가경로3 = New System.Windows.Forms.Label
        Me.ck파일첨부3 = New System.Windows.Forms.CheckBox
        Me.bt파일첨부추가3 = New System.Windows.Forms.Button
        Me.gb파일첨부추가 = New System.Windows.Forms.GroupBox
        CType(Me.pb첨부파일, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb사용자SMTP.SuspendLayout()
        Me.gb파일첨부추가.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb첨부파일안내
        '
        Me.lb첨부파일안내.AutoSize = True
        Me.lb첨부파일안내.Location = New System.Drawing.Point(12, 280)
        Me.lb첨부파일안내.Name = "lb첨부파일안내"
        Me.lb첨부파일안내.Size = New System.Drawing.Size(77, 12)
        Me.lb첨부파일안내.TabIndex = 15
        Me.lb첨부파일안내.Text = "[첨부파일 안내]"
        '
        'tb내용
        '
        Me.tb내용.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb내용.Location = New System.Drawing.Point(86, 122)
        Me.tb내용.Multiline = True
        Me.tb내용.Name = "tb내용"
        Me.tb내용.Size = New System.Drawing.Size(404, 130)
        Me.tb내용.TabIndex = 12
        '
        'tb받는To
        '
        Me.tb받는To.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.tb받는To.Location = New System.Drawing.Point(86, 41)
        Me.tb받는To.Name = "tb받는To"
        Me.tb받는To.Size = New System.Drawing.Size(404, 21)
        Me.tb받는To.TabIndex = 14
        '
        'tb보내는From
        '
        Me.tb보내는From.Location = New System.Drawing.Point(86, 12)
        Me.tb보내는From.Name = "tb보내는From"
        Me.tb보내는From.Size = New System.Drawing.Size(404, 21)
        Me.tb보내는From.TabIndex = 13
        '
        'lb첨부파일
        '
        Me.lb첨부파일.Location = New System.Drawing.Point(12, 262)
        Me.lb첨부파일.Name = "lb첨부파일"
        Me.lb첨부파일.Size = New System.Drawing.Size(53, 12)
        Me.lb첨부파일.TabIndex = 7
        Me.lb첨부파일.Text = "첨부파일 :"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "내용"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "제목"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "보내는Form"
        '
        'bt메일보내기
        '
        Me.bt메일보내기.Image = CType(resources.GetObject("bt메일보내기.Image"), System.Drawing.Image)
        Me.bt메일보내기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt메일보내기.Location = New System.Drawing.Point(288, 513)
        Me.bt메일보내기.Name = "bt메일보내기"
        Me.bt메일보내기.Size = New System.Drawing.Size(101, 40)
        Me.bt메일보내기.TabIndex = 5
        Me.bt메일보내기.Text = "메일 보내기"
        Me.bt메일보내기.UseVisualStyleBackColor = True
        '
        'bt파일첨부추가1
        '
        Me.bt파일첨부추가1.Location = New System.Drawing.Point(390, 15)
        Me.bt파일첨부추가1.Name = "bt파일첨부추가1"
        Me.bt파일첨부추가1.Size = New System.Drawing.Size(75, 23)
        Me.bt파일첨부추가1.TabIndex = 16
        Me.bt파일첨부추가1.Text = "파일추가1"
        Me.bt파일첨부추가1.UseVisualStyleBackColor = True
        '
        'tb제목
        '
        Me.tb제목.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb제목.Location = New System.Drawing.Point(86, 91)
        Me.tb제목.Name = "tb제목"
        Me.tb제목.Size = New System.Drawing.Size(404, 21)
        Me.tb제목.TabIndex = 11
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'pb첨부파일
        '
        Me.pb첨부파일.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb첨부파일.Location = New System.Drawing.Point(500, 14)
        Me.pb첨부파일.Name = "pb첨부파일"
        Me.pb첨부파일.Size = New System.Drawing.Size(0, 476)
        Me.pb첨부파일.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb첨부파일.TabIndex = 17
        Me.pb첨부파일.TabStop = False
        '
        'lb일반회원
        '
        Me.lb일반회원.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb일반회원.Location = New System.Drawing.Point(16, 538)
        Me.lb일반회원.Name = "lb일반회원"
        Me.lb일반회원.Size = New System.Drawing.Size(258, 12)
        Me.lb일반회원.TabIndex = 18
        Me.lb일반회원.Text = "(주의) 관리자 시스템에서만 사용가능합니다."
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(389, 513)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(101, 40)
        Me.bt취소.TabIndex = 19
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 518)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(258, 12)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "(주의) 관리자 시스템에서만 사용가능합니다."
        '
        'lb받는메일
        '
        Me.lb받는메일.AutoSize = True
        Me.lb받는메일.Location = New System.Drawing.Point(12, 45)
        Me.lb받는메일.Name = "lb받는메일"
        Me.lb받는메일.Size = New System.Drawing.Size(53, 12)
        Me.lb받는메일.TabIndex = 21
        Me.lb받는메일.TabStop = True
        Me.lb받는메일.Text = "받는메일"
        '
        'rdPDF
        '
        Me.rdPDF.AutoSize = True
        Me.rdPDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdPDF.Location = New System.Drawing.Point(243, 260)
        Me.rdPDF.Name = "rdPDF"
        Me.rdPDF.Size = New System.Drawing.Size(103, 16)
        Me.rdPDF.TabIndex = 22
        Me.rdPDF.Text = "PDF파일로 변환"
        Me.rdPDF.UseVisualStyleBackColor = True
        '
        'rd복수이미지파일
        '
        Me.rd복수이미지파일.AutoSize = True
        Me.rd복수이미지파일.Checked = True
        Me.rd복수이미지파일.Location = New System.Drawing.Point(86, 260)
        Me.rd복수이미지파일.Name = "rd복수이미지파일"
        Me.rd복수이미지파일.Size = New System.Drawing.Size(151, 16)
        Me.rd복수이미지파일.TabIndex = 23
        Me.rd복수이미지파일.TabStop = True
        Me.rd복수이미지파일.Text = "이미지및 첨부파일첨부"
        Me.rd복수이미지파일.UseVisualStyleBackColor = True
        '
        'gb콤보교체용
        '
        Me.gb콤보교체용.Location = New System.Drawing.Point(-2, 75)
        Me.gb콤보교체용.Name = "gb콤보교체용"
        Me.gb콤보교체용.Size = New System.Drawing.Size(501, 2)
        Me.gb콤보교체용.TabIndex = 24
        Me.gb콤보교체용.TabStop = False
        '
        'cb부서담당호출
        '
        Me.cb부서담당호출.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부서담당호출.Location = New System.Drawing.Point(86, 66)
        Me.cb부서담당호출.MaxDropDownItems = 100
        Me.cb부서담당호출.Name = "cb부서담당호출"
        Me.cb부서담당호출.Size = New System.Drawing.Size(404, 20)
        Me.cb부서담당호출.TabIndex = 175
        '
        'ck사용자SMTP
        '
        Me.ck사용자SMTP.Location = New System.Drawing.Point(429, 476)
        Me.ck사용자SMTP.Name = "ck사용자SMTP"
        Me.ck사용자SMTP.Size = New System.Drawing.Size(61, 28)
        Me.ck사용자SMTP.TabIndex = 176
        Me.ck사용자SMTP.Text = "사용자SMTP"
        Me.ck사용자SMTP.UseVisualStyleBackColor = True
        '
        'gb사용자SMTP
        '
        Me.gb사용자SMTP.Controls.Add(Me.txtPWD)
        Me.gb사용자SMTP.Controls.Add(Me.txtID)
        Me.gb사용자SMTP.Controls.Add(Me.Label9)
        Me.gb사용자SMTP.Controls.Add(Me.Label8)
        Me.gb사용자SMTP.Controls.Add(Me.chkSSL)
        Me.gb사용자SMTP.Controls.Add(Me.txtPort)
        Me.gb사용자SMTP.Controls.Add(Me.Label7)
        Me.gb사용자SMTP.Controls.Add(Me.txtHost)
        Me.gb사용자SMTP.Controls.Add(Me.CobHost)
        Me.gb사용자SMTP.Location = New System.Drawing.Point(14, 410)
        Me.gb사용자SMTP.Name = "gb사용자SMTP"
        Me.gb사용자SMTP.Size = New System.Drawing.Size(402, 93)
        Me.gb사용자SMTP.TabIndex = 177
        Me.gb사용자SMTP.TabStop = False
        Me.gb사용자SMTP.Text = "사용자 SMTP 전송메일서버 설정"
        '
        'txtPWD
        '
        Me.txtPWD.Location = New System.Drawing.Point(229, 66)
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(109, 21)
        Me.txtPWD.TabIndex = 20
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(63, 66)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(123, 21)
        Me.txtID.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(192, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 12)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "비번:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 12)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "ID:"
        '
        'chkSSL
        '
        Me.chkSSL.AutoSize = True
        Me.chkSSL.Location = New System.Drawing.Point(229, 45)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(47, 16)
        Me.chkSSL.TabIndex = 17
        Me.chkSSL.Text = "SSL"
        Me.chkSSL.UseVisualStyleBackColor = True
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(63, 41)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(86, 21)
        Me.txtPort.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "포트번호:"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(229, 17)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(163, 21)
        Me.txtHost.TabIndex = 15
        '
        'CobHost
        '
        Me.CobHost.FormattingEnabled = True
        Me.CobHost.Items.AddRange(New Object() {"네이버", "다음", "야후", "한메일", "구글 G-Mail", "사용자 입력"})
        Me.CobHost.Location = New System.Drawing.Point(6, 17)
        Me.CobHost.Name = "CobHost"
        Me.CobHost.Size = New System.Drawing.Size(217, 20)
        Me.CobHost.TabIndex = 13
        Me.CobHost.Text = "사용자입력"
        '
        'ck파일첨부1
        '
        Me.ck파일첨부1.AutoSize = True
        Me.ck파일첨부1.Location = New System.Drawing.Point(9, 19)
        Me.ck파일첨부1.Name = "ck파일첨부1"
        Me.ck파일첨부1.Size = New System.Drawing.Size(15, 14)
        Me.ck파일첨부1.TabIndex = 178
        Me.ck파일첨부1.UseVisualStyleBackColor = True
        '
        'lb파일첨부추가경로1
        '
        Me.lb파일첨부추가경로1.AutoSize = True
        Me.lb파일첨부추가경로1.Location = New System.Drawing.Point(27, 20)
        Me.lb파일첨부추가경로1.Name = "lb파일첨부추가경로1"
        Me.lb파일첨부추가경로1.Size = New System.Drawing.Size(107, 12)
        Me.lb파일첨부추가경로1.TabIndex = 179
        Me.lb파일첨부추가경로1.Text = "[첨부파일 경로1]"
        '
        'lb파일첨부추가경로2
        '
        Me.lb파일첨부추가경로2.AutoSize = True
        Me.lb파일첨부추가경로2.Location = New System.Drawing.Point(27, 47)
        Me.lb파일첨부추가경로2.Name = "lb파일첨부추가경로2"
        Me.lb파일첨부추가경로2.Size = New System.Drawing.Size(107, 12)
        Me.lb파일첨부추가경로2.TabIndex = 182
        Me.lb파일첨부추가경로2.Text = "[첨부파일 경로2]"
        '
        'ck파일첨부2
        '
        Me.ck파일첨부2.AutoSize = True
        Me.ck파일첨부2.Location = New System.Drawing.Point(9, 46)
        Me.ck파일첨부2.Name = "ck파일첨부2"
        Me.ck파일첨부2.Size = New System.Drawing.Size(15, 14)
        Me.ck파일첨부2.TabIndex = 181
        Me.ck파일첨부2.UseVisualStyleBackColor = True
        '
        'bt파일첨부추가2
        '
        Me.bt파일첨부추가2.Location = New System.Drawing.Point(390, 42)
        Me.bt파일첨부추가2.Name = "bt파일첨부추가2"
        Me.bt파일첨부추가2.Size = New System.Drawing.Size(75, 23)
        Me.bt파일첨부추가2.TabIndex = 180
        Me.bt파일첨부추가2.Text = "파일추가2"
        Me.bt파일첨부추가2.UseVisualStyleBackColor = True
        '
        'lb파일첨부추가경로3
        '
        Me.lb파일첨부추가경로3.AutoSize = True
        Me.lb파일첨부추가경로3.Location = New System.Drawing.Point(27, 74)
        Me.lb파일첨부추가경로3.Name = "lb파일첨부추가경로3"
        Me.lb파일첨부추가경로3.Size = New System.Drawing.Size(107, 12)
        Me.lb파일첨부추가경로3.TabIndex = 185
        Me.lb파일첨부추가경로3.Text = "[첨부파일 경로3]"
        '
        'ck파일첨부3
        '
        Me.ck파일첨부3.AutoSize = True
        Me.ck파일첨부3.Location = New System.Drawing.Point(9, 73)
        Me.ck파일첨부3.Name = "ck파일첨부3"
        Me.ck파일첨부3.Size = New System.Drawing.Size(15, 14)
        Me.ck파일첨부3.TabIndex = 184
        Me.ck파일첨부3.UseVisualStyleBackColor = True
        '
        'bt파일첨부추가3
        '
        Me.bt파일첨부추가3.Location = New System.Drawing.Point(390, 69)
        Me.bt파일첨부추가3.Name = "bt파일첨부추가3"
        Me.bt파일첨부추가3.Size = New System.Drawing.Size(75, 23)
        Me.bt파일첨부추가3.TabIndex = 183
        Me.bt파일첨부추가3.Text = "파일추가3"
        Me.bt파일첨부추가3.UseVisualStyleBackColor = True
        '
        'gb파일첨부추가
        '
        Me.gb파일첨부추가.Controls.Add(Me.lb파일첨부추가경로3)
        Me.gb파일첨부추가.Controls.Add(Me.bt파일첨부추가1)
        Me.gb파일첨부추가.Controls.Add(Me.ck파일첨부3)
        Me.gb파일첨부추가.Controls.Add(Me.ck파일첨부1)
        Me.gb파일첨부추가.Controls.Add(Me.bt파일첨부추가3)
        Me.gb파일첨부추가.Controls.Add(Me.lb파일첨부추가경로1)
        Me.gb파일첨부추가.Controls.Add(Me.lb파일첨부추가경로2)
        Me.gb파일첨부추가.Controls.Add(Me.bt파일첨부추가2)
        Me.gb파일첨부추가.Controls.Add(Me.ck파일첨부2)
        Me.gb파일첨부추가.Location = New System.Drawing.Point(14, 303)
        Me.gb파일첨부추가.Name = "gb파일첨부추가"
        Me.gb파일첨부추가.Size = New System.Drawing.Size(476, 97)
        Me.gb파일첨부추가.TabIndex = 186
        Me.gb파일첨부추가.TabStop = False
        Me.gb파일첨부추가.Text = "파일첨부 추가경로"
        '
        'frmEMAIL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 560)
        Me.Controls.Add(Me.gb파일첨부추가)
        Me.Controls.Add(Me.gb사용자SMTP)
        Me.Controls.Add(Me.ck사용자SMTP)
        Me.Controls.Add(Me.cb부서담당호출)
        Me.Controls.Add(Me.gb콤보교체용)
        Me.Controls.Add(Me.rd복수이미지파일)
        Me.Controls.Add(Me.rdPDF)
        Me.Controls.Add(Me.lb받는메일)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.lb일반회원)
        Me.Controls.Add(Me.pb첨부파일)
        Me.Controls.Add(Me.lb첨부파일안내)
        Me.Controls.Add(Me.tb제목)
        Me.Controls.Add(Me.tb받는To)
        Me.Controls.Add(Me.tb보내는From)
        Me.Controls.Add(Me.lb첨부파일)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt메일보내기)
        Me.Controls.Add(Me.tb내용)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEMAIL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자우편 보내기"
        CType(Me.pb첨부파일, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb사용자SMTP.ResumeLayout(False)
        Me.gb사용자SMTP.PerformLayout()
        Me.gb파일첨부추가.ResumeLayout(False)
        Me.gb파일첨부추가.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb첨부파일안내 As System.Windows.Forms.Label
    Friend WithEvents tb내용 As System.Windows.Forms.TextBox
    Friend WithEvents tb받는To As System.Windows.Forms.TextBox
    Friend WithEvents tb보내는From As System.Windows.Forms.TextBox
    Friend WithEvents lb첨부파일 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt메일보내기 As System.Windows.Forms.Button
    Friend WithEvents bt파일첨부추가1 As System.Windows.Forms.Button
    Friend WithEvents tb제목 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pb첨부파일 As System.Windows.Forms.PictureBox
    Friend WithEvents lb일반회원 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lb받는메일 As System.Windows.Forms.LinkLabel
    Friend WithEvents rdPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rd복수이미지파일 As System.Windows.Forms.RadioButton
    Friend WithEvents gb콤보교체용 As System.Windows.Forms.GroupBox
    Friend WithEvents cb부서담당호출 As System.Windows.Forms.ComboBox
    Friend WithEvents ck사용자SMTP As System.Windows.Forms.CheckBox
    Friend WithEvents gb사용자SMTP As System.Windows.Forms.GroupBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents CobHost As System.Windows.Forms.ComboBox
    Friend WithEvents ck파일첨부1 As System.Windows.Forms.CheckBox
    Friend WithEvents lb파일첨부추가경로1 As System.Windows.Forms.Label
    Friend WithEvents lb파일첨부추가경로2 As System.Windows.Forms.Label
    Friend WithEvents ck파일첨부2 As System.Windows.Forms.CheckBox
    Friend WithEvents bt파일첨부추가2 As System.Windows.Forms.Button
    Friend WithEvents lb파일첨부추가경로3 As System.Windows.Forms.Label
    Friend WithEvents ck파일첨부3 As System.Windows.Forms.CheckBox
    Friend WithEvents bt파일첨부추가3 As System.Windows.Forms.Button
    Friend WithEvents gb파일첨부추가 As System.Windows.Forms.GroupBox
End Class
