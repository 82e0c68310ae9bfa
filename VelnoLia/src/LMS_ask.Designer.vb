<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LMS_ask
    Inherits System.Windows.Forms.Form
#Region " Windows Form 디자이너에서 생성한 코드 "

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdLMSdummy = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rdLMS = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdSMSdummy = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.rdSMS = New System.Windows.Forms.RadioButton
        Me.lb현재잔여건수 = New System.Windows.Forms.Label
        Me.lb예상차감건수 = New System.Windows.Forms.Label
        Me.lb예상잔여건수 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lbLMS제목 = New System.Windows.Forms.Label
        Me.tbLMS제목 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "장문 및 단문은 2009년 1월 이후 데이터만 가능"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "야간 및 공휴일은 정보통신부의 정책상 불가"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdLMSdummy)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.rdLMS)
        Me.GroupBox1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(14, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 63)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'rdLMSdummy
        '
        Me.rdLMSdummy.AutoSize = True
        Me.rdLMSdummy.Location = New System.Drawing.Point(8, 38)
        Me.rdLMSdummy.Name = "rdLMSdummy"
        Me.rdLMSdummy.Size = New System.Drawing.Size(14, 13)
        Me.rdLMSdummy.TabIndex = 3
        Me.rdLMSdummy.TabStop = True
        Me.rdLMSdummy.UseVisualStyleBackColor = True
        Me.rdLMSdummy.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(91, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "(제목[전달내용])"
        '
        'rdLMS
        '
        Me.rdLMS.AutoSize = True
        Me.rdLMS.Location = New System.Drawing.Point(8, 17)
        Me.rdLMS.Name = "rdLMS"
        Me.rdLMS.Size = New System.Drawing.Size(184, 19)
        Me.rdLMS.TabIndex = 0
        Me.rdLMS.TabStop = True
        Me.rdLMS.Text = "장문(제목 40자, 내용 2000byte)"
        Me.rdLMS.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdSMSdummy)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.rdSMS)
        Me.GroupBox2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(234, 47)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(201, 63)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'rdSMSdummy
        '
        Me.rdSMSdummy.AutoSize = True
        Me.rdSMSdummy.Location = New System.Drawing.Point(6, 42)
        Me.rdSMSdummy.Name = "rdSMSdummy"
        Me.rdSMSdummy.Size = New System.Drawing.Size(14, 13)
        Me.rdSMSdummy.TabIndex = 5
        Me.rdSMSdummy.TabStop = True
        Me.rdSMSdummy.UseVisualStyleBackColor = True
        Me.rdSMSdummy.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(62, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(132, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "(전달내용1건 또는 AD전용)"
        '
        'rdSMS
        '
        Me.rdSMS.AutoSize = True
        Me.rdSMS.Location = New System.Drawing.Point(6, 17)
        Me.rdSMS.Name = "rdSMS"
        Me.rdSMS.Size = New System.Drawing.Size(188, 19)
        Me.rdSMS.TabIndex = 3
        Me.rdSMS.TabStop = True
        Me.rdSMS.Text = "단문(제목 없음, 내용 15자 이내)"
        Me.rdSMS.UseVisualStyleBackColor = True
        '
        'lb현재잔여건수
        '
        Me.lb현재잔여건수.AutoSize = True
        Me.lb현재잔여건수.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb현재잔여건수.ForeColor = System.Drawing.Color.Blue
        Me.lb현재잔여건수.Location = New System.Drawing.Point(187, 175)
        Me.lb현재잔여건수.Name = "lb현재잔여건수"
        Me.lb현재잔여건수.Size = New System.Drawing.Size(86, 15)
        Me.lb현재잔여건수.TabIndex = 4
        Me.lb현재잔여건수.Text = "현재잔여건수:"
        '
        'lb예상차감건수
        '
        Me.lb예상차감건수.AutoSize = True
        Me.lb예상차감건수.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb예상차감건수.ForeColor = System.Drawing.Color.Blue
        Me.lb예상차감건수.Location = New System.Drawing.Point(187, 192)
        Me.lb예상차감건수.Name = "lb예상차감건수"
        Me.lb예상차감건수.Size = New System.Drawing.Size(86, 15)
        Me.lb예상차감건수.TabIndex = 5
        Me.lb예상차감건수.Text = "예상차감건수:"
        '
        'lb예상잔여건수
        '
        Me.lb예상잔여건수.AutoSize = True
        Me.lb예상잔여건수.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb예상잔여건수.ForeColor = System.Drawing.Color.Blue
        Me.lb예상잔여건수.Location = New System.Drawing.Point(187, 210)
        Me.lb예상잔여건수.Name = "lb예상잔여건수"
        Me.lb예상잔여건수.Size = New System.Drawing.Size(86, 15)
        Me.lb예상잔여건수.TabIndex = 6
        Me.lb예상잔여건수.Text = "예상잔여건수:"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(284, 230)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 16
        Me.bt취소.Text = "취 소"
        '
        'bt확인
        '
        Me.bt확인.Enabled = False
        Me.bt확인.Location = New System.Drawing.Point(74, 230)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 15
        Me.bt확인.Text = "확 인"
        '
        'lbLMS제목
        '
        Me.lbLMS제목.AutoSize = True
        Me.lbLMS제목.Location = New System.Drawing.Point(15, 122)
        Me.lbLMS제목.Name = "lbLMS제목"
        Me.lbLMS제목.Size = New System.Drawing.Size(55, 12)
        Me.lbLMS제목.TabIndex = 17
        Me.lbLMS제목.Text = "LMS제목"
        '
        'tbLMS제목
        '
        Me.tbLMS제목.Location = New System.Drawing.Point(15, 137)
        Me.tbLMS제목.Name = "tbLMS제목"
        Me.tbLMS제목.Size = New System.Drawing.Size(200, 21)
        Me.tbLMS제목.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(108, 279)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(253, 12)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "* 한번에 발송가능건수는 거래처별 5.000건이며"
        '
        'LMS_ask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 293)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbLMS제목)
        Me.Controls.Add(Me.lbLMS제목)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.lb예상잔여건수)
        Me.Controls.Add(Me.lb예상차감건수)
        Me.Controls.Add(Me.lb현재잔여건수)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LMS_ask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "단체메모 발송 선택"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdLMS As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rdSMS As System.Windows.Forms.RadioButton
    Friend WithEvents lb현재잔여건수 As System.Windows.Forms.Label
    Friend WithEvents lb예상차감건수 As System.Windows.Forms.Label
    Friend WithEvents lb예상잔여건수 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents rdLMSdummy As System.Windows.Forms.RadioButton
    Friend WithEvents rdSMSdummy As System.Windows.Forms.RadioButton
    Friend WithEvents lbLMS제목 As System.Windows.Forms.Label
    Friend WithEvents tbLMS제목 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

#End Region

End Class
