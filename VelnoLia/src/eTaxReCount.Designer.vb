<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eTaxReCount
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt요금재정산 As System.Windows.Forms.Button
    Friend WithEvents lb구입_송신 As System.Windows.Forms.Label
    Friend WithEvents lb공인인증서종료일 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ck첨부내용입력 As System.Windows.Forms.CheckBox
    Friend WithEvents tb첨부내용입력 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdHTM As System.Windows.Forms.RadioButton
    Friend WithEvents rdTXT As System.Windows.Forms.RadioButton
    Friend WithEvents lb잔여건수 As System.Windows.Forms.Label
    Friend WithEvents btDummy As System.Windows.Forms.Button
    Friend WithEvents tm패스워드focus As System.Windows.Forms.Timer
    Friend WithEvents bt전자충전요청 As System.Windows.Forms.Button

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.bt요금재정산 = New System.Windows.Forms.Button
        Me.lb구입_송신 = New System.Windows.Forms.Label
        Me.lb공인인증서종료일 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.tb패스워드 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ck첨부내용입력 = New System.Windows.Forms.CheckBox
        Me.tb첨부내용입력 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdHTM = New System.Windows.Forms.RadioButton
        Me.rdTXT = New System.Windows.Forms.RadioButton
        Me.lb잔여건수 = New System.Windows.Forms.Label
        Me.btDummy = New System.Windows.Forms.Button
        Me.tm패스워드focus = New System.Windows.Forms.Timer(Me.components)
        Me.bt전자충전요청 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt요금재정산
        '
        Me.bt요금재정산.Location = New System.Drawing.Point(299, 100)
        Me.bt요금재정산.Name = "bt요금재정산"
        Me.bt요금재정산.Size = New System.Drawing.Size(88, 34)
        Me.bt요금재정산.TabIndex = 176
        Me.bt요금재정산.Text = "발송건수" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "요금재정산"
        '
        'lb구입_송신
        '
        Me.lb구입_송신.AutoSize = True
        Me.lb구입_송신.Location = New System.Drawing.Point(12, 32)
        Me.lb구입_송신.Name = "lb구입_송신"
        Me.lb구입_송신.Size = New System.Drawing.Size(29, 12)
        Me.lb구입_송신.TabIndex = 175
        Me.lb구입_송신.Text = "구입:"
        '
        'lb공인인증서종료일
        '
        Me.lb공인인증서종료일.AutoSize = True
        Me.lb공인인증서종료일.Location = New System.Drawing.Point(12, 9)
        Me.lb공인인증서종료일.Name = "lb공인인증서종료일"
        Me.lb공인인증서종료일.Size = New System.Drawing.Size(41, 12)
        Me.lb공인인증서종료일.TabIndex = 174
        Me.lb공인인증서종료일.Text = "종료일:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 12)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "계정 미등록 ▼ 여기에 입력"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(299, 52)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 44)
        Me.bt취소.TabIndex = 172
        Me.bt취소.Text = "취소"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(299, 4)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 44)
        Me.bt확인.TabIndex = 171
        Me.bt확인.Text = "전자계산서만" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "발송시작"
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(12, 105)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(133, 21)
        Me.tb패스워드.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ck첨부내용입력
        '
        Me.ck첨부내용입력.AutoSize = True
        Me.ck첨부내용입력.ForeColor = System.Drawing.Color.Blue
        Me.ck첨부내용입력.Location = New System.Drawing.Point(6, 20)
        Me.ck첨부내용입력.Name = "ck첨부내용입력"
        Me.ck첨부내용입력.Size = New System.Drawing.Size(96, 16)
        Me.ck첨부내용입력.TabIndex = 177
        Me.ck첨부내용입력.Text = "첨부내용입력"
        Me.ck첨부내용입력.UseVisualStyleBackColor = True
        '
        'tb첨부내용입력
        '
        Me.tb첨부내용입력.Location = New System.Drawing.Point(6, 41)
        Me.tb첨부내용입력.Multiline = True
        Me.tb첨부내용입력.Name = "tb첨부내용입력"
        Me.tb첨부내용입력.Size = New System.Drawing.Size(363, 102)
        Me.tb첨부내용입력.TabIndex = 178
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdHTM)
        Me.GroupBox1.Controls.Add(Me.rdTXT)
        Me.GroupBox1.Controls.Add(Me.ck첨부내용입력)
        Me.GroupBox1.Controls.Add(Me.tb첨부내용입력)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 172)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 150)
        Me.GroupBox1.TabIndex = 179
        Me.GroupBox1.TabStop = False
        '
        'rdHTM
        '
        Me.rdHTM.AutoSize = True
        Me.rdHTM.Location = New System.Drawing.Point(324, 19)
        Me.rdHTM.Name = "rdHTM"
        Me.rdHTM.Size = New System.Drawing.Size(47, 16)
        Me.rdHTM.TabIndex = 180
        Me.rdHTM.Text = "HTM"
        Me.rdHTM.UseVisualStyleBackColor = True
        '
        'rdTXT
        '
        Me.rdTXT.AutoSize = True
        Me.rdTXT.Checked = True
        Me.rdTXT.Location = New System.Drawing.Point(258, 19)
        Me.rdTXT.Name = "rdTXT"
        Me.rdTXT.Size = New System.Drawing.Size(43, 16)
        Me.rdTXT.TabIndex = 179
        Me.rdTXT.TabStop = True
        Me.rdTXT.Text = "TXT"
        Me.rdTXT.UseVisualStyleBackColor = True
        '
        'lb잔여건수
        '
        Me.lb잔여건수.AutoSize = True
        Me.lb잔여건수.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb잔여건수.ForeColor = System.Drawing.Color.Blue
        Me.lb잔여건수.Location = New System.Drawing.Point(8, 50)
        Me.lb잔여건수.Name = "lb잔여건수"
        Me.lb잔여건수.Size = New System.Drawing.Size(74, 21)
        Me.lb잔여건수.TabIndex = 180
        Me.lb잔여건수.Text = "49999건"
        '
        'btDummy
        '
        Me.btDummy.Location = New System.Drawing.Point(299, 12)
        Me.btDummy.Name = "btDummy"
        Me.btDummy.Size = New System.Drawing.Size(69, 32)
        Me.btDummy.TabIndex = 0
        Me.btDummy.Text = "Dummy"
        '
        'tm패스워드focus
        '
        Me.tm패스워드focus.Enabled = True
        Me.tm패스워드focus.Interval = 500
        '
        'bt전자충전요청
        '
        Me.bt전자충전요청.ForeColor = System.Drawing.Color.Blue
        Me.bt전자충전요청.Location = New System.Drawing.Point(299, 138)
        Me.bt전자충전요청.Name = "bt전자충전요청"
        Me.bt전자충전요청.Size = New System.Drawing.Size(88, 34)
        Me.bt전자충전요청.TabIndex = 181
        Me.bt전자충전요청.Text = "충전요청하기"
        '
        'eTaxReCount
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(394, 324)
        Me.Controls.Add(Me.bt전자충전요청)
        Me.Controls.Add(Me.lb잔여건수)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.bt요금재정산)
        Me.Controls.Add(Me.lb구입_송신)
        Me.Controls.Add(Me.lb공인인증서종료일)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.btDummy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eTaxReCount"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "속달메일관리자 - "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
