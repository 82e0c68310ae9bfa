<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemPriceBatchChange
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lstPart = New System.Windows.Forms.ListView
        Me.bt실행 = New System.Windows.Forms.Button
        Me.lstItem = New System.Windows.Forms.ListView
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.tbNo1 = New System.Windows.Forms.TextBox
        Me.tbNo2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbCode2 = New System.Windows.Forms.TextBox
        Me.tbCode1 = New System.Windows.Forms.TextBox
        Me.tbPrice = New System.Windows.Forms.TextBox
        Me.btNoIn = New System.Windows.Forms.Button
        Me.btNoOut = New System.Windows.Forms.Button
        Me.btCode = New System.Windows.Forms.Button
        Me.btPrice = New System.Windows.Forms.Button
        Me.bt곱셈 = New System.Windows.Forms.Button
        Me.bt덧셈 = New System.Windows.Forms.Button
        Me.bt나눗셈 = New System.Windows.Forms.Button
        Me.bt반올림 = New System.Windows.Forms.Button
        Me.bt절사 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbCut = New System.Windows.Forms.TextBox
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbValue = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.bt올림 = New System.Windows.Forms.Button
        Me.ck관리코드순 = New System.Windows.Forms.CheckBox
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.bt다시읽기 = New System.Windows.Forms.Button
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstPart
        '
        Me.lstPart.Location = New System.Drawing.Point(16, 32)
        Me.lstPart.Name = "lstPart"
        Me.lstPart.Size = New System.Drawing.Size(208, 400)
        Me.lstPart.TabIndex = 3
        Me.lstPart.UseCompatibleStateImageBehavior = False
        '
        'bt실행
        '
        Me.bt실행.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt실행.ForeColor = System.Drawing.Color.Red
        Me.bt실행.Location = New System.Drawing.Point(16, 525)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(208, 32)
        Me.bt실행.TabIndex = 5
        Me.bt실행.Text = "실행(전체적용 또는 선택정보)"
        '
        'lstItem
        '
        Me.lstItem.Location = New System.Drawing.Point(232, 32)
        Me.lstItem.Name = "lstItem"
        Me.lstItem.Size = New System.Drawing.Size(552, 400)
        Me.lstItem.TabIndex = 6
        Me.lstItem.UseCompatibleStateImageBehavior = False
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(240, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(379, 24)
        Me.CheckBox1.TabIndex = 7
        Me.CheckBox1.Text = "전체선택 또는 해제"
        '
        'tbNo1
        '
        Me.tbNo1.Location = New System.Drawing.Point(392, 440)
        Me.tbNo1.Name = "tbNo1"
        Me.tbNo1.Size = New System.Drawing.Size(56, 21)
        Me.tbNo1.TabIndex = 8
        Me.tbNo1.Text = "1"
        '
        'tbNo2
        '
        Me.tbNo2.Location = New System.Drawing.Point(472, 440)
        Me.tbNo2.Name = "tbNo2"
        Me.tbNo2.Size = New System.Drawing.Size(56, 21)
        Me.tbNo2.TabIndex = 9
        Me.tbNo2.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(456, 440)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(456, 472)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "~"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbCode2
        '
        Me.tbCode2.Location = New System.Drawing.Point(472, 472)
        Me.tbCode2.Name = "tbCode2"
        Me.tbCode2.Size = New System.Drawing.Size(56, 21)
        Me.tbCode2.TabIndex = 13
        '
        'tbCode1
        '
        Me.tbCode1.Location = New System.Drawing.Point(392, 472)
        Me.tbCode1.Name = "tbCode1"
        Me.tbCode1.Size = New System.Drawing.Size(56, 21)
        Me.tbCode1.TabIndex = 12
        '
        'tbPrice
        '
        Me.tbPrice.Location = New System.Drawing.Point(344, 504)
        Me.tbPrice.Name = "tbPrice"
        Me.tbPrice.Size = New System.Drawing.Size(72, 21)
        Me.tbPrice.TabIndex = 16
        Me.tbPrice.Text = "0"
        Me.tbPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btNoIn
        '
        Me.btNoIn.Location = New System.Drawing.Point(240, 440)
        Me.btNoIn.Name = "btNoIn"
        Me.btNoIn.Size = New System.Drawing.Size(96, 24)
        Me.btNoIn.TabIndex = 18
        Me.btNoIn.Text = "순번선택"
        '
        'btNoOut
        '
        Me.btNoOut.Location = New System.Drawing.Point(344, 440)
        Me.btNoOut.Name = "btNoOut"
        Me.btNoOut.Size = New System.Drawing.Size(40, 24)
        Me.btNoOut.TabIndex = 19
        Me.btNoOut.Text = "제외"
        '
        'btCode
        '
        Me.btCode.Location = New System.Drawing.Point(240, 472)
        Me.btCode.Name = "btCode"
        Me.btCode.Size = New System.Drawing.Size(144, 24)
        Me.btCode.TabIndex = 20
        Me.btCode.Text = "체크관리코드선택"
        '
        'btPrice
        '
        Me.btPrice.ForeColor = System.Drawing.Color.Blue
        Me.btPrice.Location = New System.Drawing.Point(240, 504)
        Me.btPrice.Name = "btPrice"
        Me.btPrice.Size = New System.Drawing.Size(96, 24)
        Me.btPrice.TabIndex = 21
        Me.btPrice.Text = "변경(Enter)"
        '
        'bt곱셈
        '
        Me.bt곱셈.Location = New System.Drawing.Point(592, 436)
        Me.bt곱셈.Name = "bt곱셈"
        Me.bt곱셈.Size = New System.Drawing.Size(88, 30)
        Me.bt곱셈.TabIndex = 22
        Me.bt곱셈.Text = "곱  셈"
        '
        'bt덧셈
        '
        Me.bt덧셈.Location = New System.Drawing.Point(592, 467)
        Me.bt덧셈.Name = "bt덧셈"
        Me.bt덧셈.Size = New System.Drawing.Size(88, 30)
        Me.bt덧셈.TabIndex = 23
        Me.bt덧셈.Text = "덧  셈"
        '
        'bt나눗셈
        '
        Me.bt나눗셈.Location = New System.Drawing.Point(592, 498)
        Me.bt나눗셈.Name = "bt나눗셈"
        Me.bt나눗셈.Size = New System.Drawing.Size(88, 30)
        Me.bt나눗셈.TabIndex = 24
        Me.bt나눗셈.Text = "나눗셈"
        '
        'bt반올림
        '
        Me.bt반올림.Location = New System.Drawing.Point(688, 467)
        Me.bt반올림.Name = "bt반올림"
        Me.bt반올림.Size = New System.Drawing.Size(96, 30)
        Me.bt반올림.TabIndex = 25
        Me.bt반올림.Text = "반올림"
        '
        'bt절사
        '
        Me.bt절사.Location = New System.Drawing.Point(688, 436)
        Me.bt절사.Name = "bt절사"
        Me.bt절사.Size = New System.Drawing.Size(96, 30)
        Me.bt절사.TabIndex = 26
        Me.bt절사.Text = "절사"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(241, 540)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(245, 12)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "절사(절상)된후 최소단위로(소수점 이하 몇 째자리)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbCut
        '
        Me.tbCut.Location = New System.Drawing.Point(504, 536)
        Me.tbCut.Name = "tbCut"
        Me.tbCut.Size = New System.Drawing.Size(72, 21)
        Me.tbCut.TabIndex = 27
        Me.tbCut.Text = "-2"
        Me.tbCut.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt종료
        '
        Me.bt종료.Location = New System.Drawing.Point(688, 529)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 30)
        Me.bt종료.TabIndex = 29
        Me.bt종료.Text = "닫기"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 443)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "순번 -"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(15, 471)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "관리 -"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(66, 438)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox1.TabIndex = 32
        Me.ComboBox1.Text = "가격"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(66, 468)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(158, 20)
        Me.ComboBox2.TabIndex = 33
        Me.ComboBox2.Text = "체크관리코드"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "부품-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tbValue
        '
        Me.tbValue.Location = New System.Drawing.Point(504, 504)
        Me.tbValue.Name = "tbValue"
        Me.tbValue.Size = New System.Drawing.Size(72, 21)
        Me.tbValue.TabIndex = 36
        Me.tbValue.Text = "1"
        Me.tbValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(432, 507)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 12)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "증가치(감)-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt올림
        '
        Me.bt올림.Location = New System.Drawing.Point(688, 498)
        Me.bt올림.Name = "bt올림"
        Me.bt올림.Size = New System.Drawing.Size(96, 30)
        Me.bt올림.TabIndex = 38
        Me.bt올림.Text = "올림"
        '
        'ck관리코드순
        '
        Me.ck관리코드순.Location = New System.Drawing.Point(699, 8)
        Me.ck관리코드순.Name = "ck관리코드순"
        Me.ck관리코드순.Size = New System.Drawing.Size(85, 24)
        Me.ck관리코드순.TabIndex = 39
        Me.ck관리코드순.Text = "관리코드순"
        '
        'up이월연도
        '
        Me.up이월연도.Location = New System.Drawing.Point(174, 498)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.Size = New System.Drawing.Size(50, 21)
        Me.up이월연도.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(115, 502)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "이월연도"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt다시읽기
        '
        Me.bt다시읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt다시읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt다시읽기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시읽기.Location = New System.Drawing.Point(16, 496)
        Me.bt다시읽기.Name = "bt다시읽기"
        Me.bt다시읽기.Size = New System.Drawing.Size(82, 23)
        Me.bt다시읽기.TabIndex = 103
        Me.bt다시읽기.Text = "다시읽기(F5)"
        Me.bt다시읽기.UseVisualStyleBackColor = False
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(592, 529)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(88, 30)
        Me.bt도움말.TabIndex = 160
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "QNA,도움말"
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ItemPriceBatchChange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.bt다시읽기)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.up이월연도)
        Me.Controls.Add(Me.ck관리코드순)
        Me.Controls.Add(Me.bt올림)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tbCut)
        Me.Controls.Add(Me.tbPrice)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbCode2)
        Me.Controls.Add(Me.tbCode1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbNo2)
        Me.Controls.Add(Me.tbNo1)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt절사)
        Me.Controls.Add(Me.bt반올림)
        Me.Controls.Add(Me.bt나눗셈)
        Me.Controls.Add(Me.bt덧셈)
        Me.Controls.Add(Me.bt곱셈)
        Me.Controls.Add(Me.btPrice)
        Me.Controls.Add(Me.btCode)
        Me.Controls.Add(Me.btNoOut)
        Me.Controls.Add(Me.btNoIn)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.lstItem)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.lstPart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ItemPriceBatchChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(프로)가격변경"
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents lstPart As System.Windows.Forms.ListView
    Friend WithEvents lstItem As System.Windows.Forms.ListView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbNo1 As System.Windows.Forms.TextBox
    Friend WithEvents tbNo2 As System.Windows.Forms.TextBox
    Friend WithEvents tbCode2 As System.Windows.Forms.TextBox
    Friend WithEvents tbCode1 As System.Windows.Forms.TextBox
    Friend WithEvents tbPrice As System.Windows.Forms.TextBox
    Friend WithEvents btNoIn As System.Windows.Forms.Button
    Friend WithEvents btNoOut As System.Windows.Forms.Button
    Friend WithEvents btCode As System.Windows.Forms.Button
    Friend WithEvents btPrice As System.Windows.Forms.Button
    Friend WithEvents bt곱셈 As System.Windows.Forms.Button
    Friend WithEvents bt덧셈 As System.Windows.Forms.Button
    Friend WithEvents bt나눗셈 As System.Windows.Forms.Button
    Friend WithEvents bt반올림 As System.Windows.Forms.Button
    Friend WithEvents bt절사 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbCut As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbValue As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bt올림 As System.Windows.Forms.Button
    Friend WithEvents ck관리코드순 As System.Windows.Forms.CheckBox
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt다시읽기 As System.Windows.Forms.Button
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents bt종료 As System.Windows.Forms.Button
End Class
