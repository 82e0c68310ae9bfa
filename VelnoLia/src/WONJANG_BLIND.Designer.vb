<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WONJANG_BLIND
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WONJANG_BLIND))
        Me.bt원장 = New System.Windows.Forms.Button
        Me.bt라벨 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.gb번호범위 = New System.Windows.Forms.GroupBox
        Me.bt단일전표번호 = New System.Windows.Forms.Button
        Me.bt전체번호범위 = New System.Windows.Forms.Button
        Me.up끝 = New System.Windows.Forms.NumericUpDown
        Me.up시작 = New System.Windows.Forms.NumericUpDown
        Me.gb계정 = New System.Windows.Forms.GroupBox
        Me.cb계정 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.ck적요EA조건만 = New System.Windows.Forms.CheckBox
        Me.ck건별소계 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.gb번호범위.SuspendLayout()
        CType(Me.up끝, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up시작, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb계정.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt원장
        '
        Me.bt원장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt원장.BackColor = System.Drawing.Color.Transparent
        Me.bt원장.ForeColor = System.Drawing.Color.Blue
        Me.bt원장.Image = CType(resources.GetObject("bt원장.Image"), System.Drawing.Image)
        Me.bt원장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt원장.Location = New System.Drawing.Point(144, 227)
        Me.bt원장.Name = "bt원장"
        Me.bt원장.Size = New System.Drawing.Size(90, 40)
        Me.bt원장.TabIndex = 134
        Me.bt원장.Text = "전표미리보기"
        Me.bt원장.UseVisualStyleBackColor = False
        '
        'bt라벨
        '
        Me.bt라벨.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt라벨.BackColor = System.Drawing.Color.Transparent
        Me.bt라벨.Image = CType(resources.GetObject("bt라벨.Image"), System.Drawing.Image)
        Me.bt라벨.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt라벨.Location = New System.Drawing.Point(240, 227)
        Me.bt라벨.Name = "bt라벨"
        Me.bt라벨.Size = New System.Drawing.Size(90, 40)
        Me.bt라벨.TabIndex = 135
        Me.bt라벨.Text = "전표인쇄"
        Me.bt라벨.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 59)
        Me.GroupBox1.TabIndex = 137
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "전표일자"
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy년"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(19, 22)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(146, 21)
        Me.dt1.TabIndex = 133
        '
        'gb번호범위
        '
        Me.gb번호범위.Controls.Add(Me.bt단일전표번호)
        Me.gb번호범위.Controls.Add(Me.bt전체번호범위)
        Me.gb번호범위.Controls.Add(Me.up끝)
        Me.gb번호범위.Controls.Add(Me.up시작)
        Me.gb번호범위.Location = New System.Drawing.Point(12, 77)
        Me.gb번호범위.Name = "gb번호범위"
        Me.gb번호범위.Size = New System.Drawing.Size(318, 60)
        Me.gb번호범위.TabIndex = 138
        Me.gb번호범위.TabStop = False
        Me.gb번호범위.Text = "전표번호"
        '
        'bt단일전표번호
        '
        Me.bt단일전표번호.Location = New System.Drawing.Point(169, 15)
        Me.bt단일전표번호.Name = "bt단일전표번호"
        Me.bt단일전표번호.Size = New System.Drawing.Size(66, 34)
        Me.bt단일전표번호.TabIndex = 93
        Me.bt단일전표번호.Text = "단일전표"
        Me.bt단일전표번호.UseVisualStyleBackColor = True
        '
        'bt전체번호범위
        '
        Me.bt전체번호범위.Location = New System.Drawing.Point(241, 15)
        Me.bt전체번호범위.Name = "bt전체번호범위"
        Me.bt전체번호범위.Size = New System.Drawing.Size(66, 34)
        Me.bt전체번호범위.TabIndex = 92
        Me.bt전체번호범위.Text = "전체번호"
        Me.bt전체번호범위.UseVisualStyleBackColor = True
        '
        'up끝
        '
        Me.up끝.Location = New System.Drawing.Point(80, 24)
        Me.up끝.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.up끝.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up끝.Name = "up끝"
        Me.up끝.Size = New System.Drawing.Size(56, 21)
        Me.up끝.TabIndex = 91
        Me.up끝.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'up시작
        '
        Me.up시작.Location = New System.Drawing.Point(16, 24)
        Me.up시작.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.up시작.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up시작.Name = "up시작"
        Me.up시작.Size = New System.Drawing.Size(56, 21)
        Me.up시작.TabIndex = 90
        Me.up시작.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gb계정
        '
        Me.gb계정.Controls.Add(Me.cb계정)
        Me.gb계정.Location = New System.Drawing.Point(12, 152)
        Me.gb계정.Name = "gb계정"
        Me.gb계정.Size = New System.Drawing.Size(147, 60)
        Me.gb계정.TabIndex = 139
        Me.gb계정.TabStop = False
        Me.gb계정.Text = "계정"
        '
        'cb계정
        '
        Me.cb계정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb계정.Items.AddRange(New Object() {"크라운제일약품_원장", "bridadex_원장", "아크네스퓨어패드_원장"})
        Me.cb계정.Location = New System.Drawing.Point(8, 20)
        Me.cb계정.Name = "cb계정"
        Me.cb계정.Size = New System.Drawing.Size(128, 20)
        Me.cb계정.TabIndex = 80
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb정렬)
        Me.GroupBox2.Location = New System.Drawing.Point(183, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(147, 60)
        Me.GroupBox2.TabIndex = 140
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "정렬"
        '
        'cb정렬
        '
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Items.AddRange(New Object() {"전표일자", "원장(계정)번호", "건별"})
        Me.cb정렬.Location = New System.Drawing.Point(8, 20)
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(128, 20)
        Me.cb정렬.TabIndex = 80
        '
        'ck적요EA조건만
        '
        Me.ck적요EA조건만.AutoSize = True
        Me.ck적요EA조건만.Location = New System.Drawing.Point(12, 227)
        Me.ck적요EA조건만.Name = "ck적요EA조건만"
        Me.ck적요EA조건만.Size = New System.Drawing.Size(100, 16)
        Me.ck적요EA조건만.TabIndex = 141
        Me.ck적요EA조건만.Text = "제품(EA) 포함"
        Me.ck적요EA조건만.UseVisualStyleBackColor = True
        '
        'ck건별소계
        '
        Me.ck건별소계.Location = New System.Drawing.Point(12, 248)
        Me.ck건별소계.Name = "ck건별소계"
        Me.ck건별소계.Size = New System.Drawing.Size(72, 17)
        Me.ck건별소계.TabIndex = 142
        Me.ck건별소계.Text = "건별소계"
        '
        'WONJANG_BLIND
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(343, 279)
        Me.Controls.Add(Me.ck건별소계)
        Me.Controls.Add(Me.ck적요EA조건만)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb계정)
        Me.Controls.Add(Me.gb번호범위)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt라벨)
        Me.Controls.Add(Me.bt원장)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WONJANG_BLIND"
        Me.Text = "원장조회(브라인드방법)"
        Me.GroupBox1.ResumeLayout(False)
        Me.gb번호범위.ResumeLayout(False)
        CType(Me.up끝, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up시작, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb계정.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt원장 As System.Windows.Forms.Button
    Friend WithEvents bt라벨 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents gb번호범위 As System.Windows.Forms.GroupBox
    Friend WithEvents up끝 As System.Windows.Forms.NumericUpDown
    Friend WithEvents up시작 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gb계정 As System.Windows.Forms.GroupBox
    Friend WithEvents cb계정 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents bt전체번호범위 As System.Windows.Forms.Button
    Friend WithEvents ck적요EA조건만 As System.Windows.Forms.CheckBox
    Friend WithEvents bt단일전표번호 As System.Windows.Forms.Button
    Friend WithEvents ck건별소계 As CheckBox
End Class
