Partial Class XXEaPrice
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents upEa1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents upEa2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbEA As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents upPrice2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbPrice As System.Windows.Forms.TextBox
    Friend WithEvents upPrice1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents up부품2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb부품 As System.Windows.Forms.TextBox
    Friend WithEvents up부품1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents up박스2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tb박스 As System.Windows.Forms.TextBox
    Friend WithEvents up박스1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ck모든PC As System.Windows.Forms.CheckBox
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기로는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.upEa2 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbEA = New System.Windows.Forms.TextBox
        Me.upEa1 = New System.Windows.Forms.NumericUpDown
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.upPrice2 = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbPrice = New System.Windows.Forms.TextBox
        Me.upPrice1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt적용 = New System.Windows.Forms.Button
        Me.ck모든PC = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.up부품2 = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tb부품 = New System.Windows.Forms.TextBox
        Me.up부품1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.up박스2 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tb박스 = New System.Windows.Forms.TextBox
        Me.up박스1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1.SuspendLayout()
        CType(Me.upEa2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upEa1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upPrice2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upPrice1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.up부품2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up부품1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.up박스2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up박스1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.upEa2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbEA)
        Me.GroupBox1.Controls.Add(Me.upEa1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "--- 외포EA ------------------"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "문자개수"
        '
        'upEa2
        '
        Me.upEa2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.upEa2.Location = New System.Drawing.Point(232, 64)
        Me.upEa2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.upEa2.Name = "upEa2"
        Me.upEa2.ReadOnly = True
        Me.upEa2.Size = New System.Drawing.Size(40, 26)
        Me.upEa2.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "변환문자열"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "원래문자"
        '
        'tbEA
        '
        Me.tbEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbEA.Location = New System.Drawing.Point(96, 24)
        Me.tbEA.Name = "tbEA"
        Me.tbEA.ReadOnly = True
        Me.tbEA.Size = New System.Drawing.Size(176, 26)
        Me.tbEA.TabIndex = 1
        Me.tbEA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'upEa1
        '
        Me.upEa1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.upEa1.Location = New System.Drawing.Point(96, 64)
        Me.upEa1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.upEa1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.upEa1.Name = "upEa1"
        Me.upEa1.ReadOnly = True
        Me.upEa1.Size = New System.Drawing.Size(48, 26)
        Me.upEa1.TabIndex = 0
        Me.upEa1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(296, 16)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(80, 40)
        Me.bt확인.TabIndex = 1
        Me.bt확인.Text = "확인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(296, 433)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(80, 40)
        Me.bt취소.TabIndex = 2
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(152, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "문자개수"
        '
        'upPrice2
        '
        Me.upPrice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.upPrice2.Location = New System.Drawing.Point(232, 64)
        Me.upPrice2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.upPrice2.Name = "upPrice2"
        Me.upPrice2.ReadOnly = True
        Me.upPrice2.Size = New System.Drawing.Size(40, 26)
        Me.upPrice2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "변환문자열"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 12)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "원래문자"
        '
        'tbPrice
        '
        Me.tbPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbPrice.Location = New System.Drawing.Point(96, 24)
        Me.tbPrice.Name = "tbPrice"
        Me.tbPrice.ReadOnly = True
        Me.tbPrice.Size = New System.Drawing.Size(176, 26)
        Me.tbPrice.TabIndex = 1
        Me.tbPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'upPrice1
        '
        Me.upPrice1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.upPrice1.Location = New System.Drawing.Point(96, 64)
        Me.upPrice1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.upPrice1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.upPrice1.Name = "upPrice1"
        Me.upPrice1.ReadOnly = True
        Me.upPrice1.Size = New System.Drawing.Size(48, 26)
        Me.upPrice1.TabIndex = 0
        Me.upPrice1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.upPrice2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tbPrice)
        Me.GroupBox2.Controls.Add(Me.upPrice1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 112)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "--- 단가자리수 ------------------"
        '
        'bt적용
        '
        Me.bt적용.BackColor = System.Drawing.Color.Transparent
        Me.bt적용.Location = New System.Drawing.Point(296, 63)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(80, 40)
        Me.bt적용.TabIndex = 24
        Me.bt적용.Text = "적용"
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'ck모든PC
        '
        Me.ck모든PC.Location = New System.Drawing.Point(296, 114)
        Me.ck모든PC.Name = "ck모든PC"
        Me.ck모든PC.Size = New System.Drawing.Size(72, 30)
        Me.ck모든PC.TabIndex = 25
        Me.ck모든PC.Text = "모든 PC에 적용"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.up부품2)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.tb부품)
        Me.GroupBox3.Controls.Add(Me.up부품1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 246)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 112)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "--- 부품ID ------------------"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(152, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 12)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "문자개수"
        '
        'up부품2
        '
        Me.up부품2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up부품2.Location = New System.Drawing.Point(232, 64)
        Me.up부품2.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.up부품2.Name = "up부품2"
        Me.up부품2.ReadOnly = True
        Me.up부품2.Size = New System.Drawing.Size(40, 26)
        Me.up부품2.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "변환문자열"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "원래문자"
        '
        'tb부품
        '
        Me.tb부품.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부품.Location = New System.Drawing.Point(96, 24)
        Me.tb부품.Name = "tb부품"
        Me.tb부품.ReadOnly = True
        Me.tb부품.Size = New System.Drawing.Size(176, 26)
        Me.tb부품.TabIndex = 1
        Me.tb부품.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'up부품1
        '
        Me.up부품1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up부품1.Location = New System.Drawing.Point(96, 64)
        Me.up부품1.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.up부품1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.up부품1.Name = "up부품1"
        Me.up부품1.ReadOnly = True
        Me.up부품1.Size = New System.Drawing.Size(48, 26)
        Me.up부품1.TabIndex = 0
        Me.up부품1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.up박스2)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.tb박스)
        Me.GroupBox4.Controls.Add(Me.up박스1)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 364)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(280, 112)
        Me.GroupBox4.TabIndex = 26
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "--- 박스포장길이 ------------------"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(152, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 12)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "문자개수"
        '
        'up박스2
        '
        Me.up박스2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up박스2.Location = New System.Drawing.Point(232, 64)
        Me.up박스2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.up박스2.Name = "up박스2"
        Me.up박스2.ReadOnly = True
        Me.up박스2.Size = New System.Drawing.Size(40, 26)
        Me.up박스2.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 12)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "변환문자열"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "원래문자"
        '
        'tb박스
        '
        Me.tb박스.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb박스.Location = New System.Drawing.Point(96, 24)
        Me.tb박스.Name = "tb박스"
        Me.tb박스.ReadOnly = True
        Me.tb박스.Size = New System.Drawing.Size(176, 26)
        Me.tb박스.TabIndex = 1
        Me.tb박스.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'up박스1
        '
        Me.up박스1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up박스1.Location = New System.Drawing.Point(96, 64)
        Me.up박스1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.up박스1.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.up박스1.Name = "up박스1"
        Me.up박스1.ReadOnly = True
        Me.up박스1.Size = New System.Drawing.Size(48, 26)
        Me.up박스1.TabIndex = 0
        Me.up박스1.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'XXEaPrice
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(381, 485)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ck모든PC)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "XXEaPrice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "문자열 길이 제한"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.upEa2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upEa1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upPrice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upPrice1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.up부품2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up부품1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.up박스2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up박스1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
