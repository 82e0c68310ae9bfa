<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_Setting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_Setting))
        Me.dt가수금 = New System.Windows.Forms.DateTimePicker
        Me.bt저장 = New System.Windows.Forms.Button
        Me.lb가수금 = New System.Windows.Forms.Label
        Me.rb모든 = New System.Windows.Forms.RadioButton
        Me.rb기간설정 = New System.Windows.Forms.RadioButton
        Me.chk거래처_기억 = New System.Windows.Forms.CheckBox
        Me.chk품목_기억 = New System.Windows.Forms.CheckBox
        Me.chk사원_기억 = New System.Windows.Forms.CheckBox
        Me.chk계정_기억 = New System.Windows.Forms.CheckBox
        Me.chk적요 = New System.Windows.Forms.CheckBox
        Me.rb당일기준 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.cb당일기준 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rb조회기간동일 = New System.Windows.Forms.RadioButton
        Me.bt더미 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btn전체선택 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt가수금
        '
        Me.dt가수금.CalendarFont = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt가수금.CustomFormat = "yyyy.MM.dd (ddd)"
        Me.dt가수금.Font = New System.Drawing.Font("맑은 고딕", 9.75!)
        Me.dt가수금.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt가수금.Location = New System.Drawing.Point(39, 90)
        Me.dt가수금.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt가수금.Name = "dt가수금"
        Me.dt가수금.Size = New System.Drawing.Size(141, 25)
        Me.dt가수금.TabIndex = 185
        Me.dt가수금.TabStop = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt저장.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt저장.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.ForeColor = System.Drawing.Color.White
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(156, 294)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(182, 35)
        Me.bt저장.TabIndex = 187
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "확인 저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'lb가수금
        '
        Me.lb가수금.AutoSize = True
        Me.lb가수금.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb가수금.ForeColor = System.Drawing.Color.Black
        Me.lb가수금.Location = New System.Drawing.Point(186, 95)
        Me.lb가수금.Name = "lb가수금"
        Me.lb가수금.Size = New System.Drawing.Size(205, 15)
        Me.lb가수금.TabIndex = 188
        Me.lb가수금.Text = "미래전표 Cut-Off 기준날짜 입력"
        '
        'rb모든
        '
        Me.rb모든.AutoSize = True
        Me.rb모든.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb모든.ForeColor = System.Drawing.Color.Black
        Me.rb모든.Location = New System.Drawing.Point(19, 32)
        Me.rb모든.Name = "rb모든"
        Me.rb모든.Size = New System.Drawing.Size(223, 19)
        Me.rb모든.TabIndex = 190
        Me.rb모든.TabStop = True
        Me.rb모든.Text = "모든 일자에 발생한 미래전표 Cut-Off"
        Me.rb모든.UseVisualStyleBackColor = True
        '
        'rb기간설정
        '
        Me.rb기간설정.AutoSize = True
        Me.rb기간설정.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb기간설정.Location = New System.Drawing.Point(19, 98)
        Me.rb기간설정.Name = "rb기간설정"
        Me.rb기간설정.Size = New System.Drawing.Size(14, 13)
        Me.rb기간설정.TabIndex = 191
        Me.rb기간설정.TabStop = True
        Me.rb기간설정.UseVisualStyleBackColor = True
        '
        'chk거래처_기억
        '
        Me.chk거래처_기억.AutoSize = True
        Me.chk거래처_기억.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk거래처_기억.Location = New System.Drawing.Point(19, 35)
        Me.chk거래처_기억.Name = "chk거래처_기억"
        Me.chk거래처_기억.Size = New System.Drawing.Size(62, 19)
        Me.chk거래처_기억.TabIndex = 193
        Me.chk거래처_기억.Text = "거래처"
        Me.chk거래처_기억.UseVisualStyleBackColor = True
        '
        'chk품목_기억
        '
        Me.chk품목_기억.AutoSize = True
        Me.chk품목_기억.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk품목_기억.Location = New System.Drawing.Point(87, 35)
        Me.chk품목_기억.Name = "chk품목_기억"
        Me.chk품목_기억.Size = New System.Drawing.Size(50, 19)
        Me.chk품목_기억.TabIndex = 194
        Me.chk품목_기억.Text = "품목"
        Me.chk품목_기억.UseVisualStyleBackColor = True
        '
        'chk사원_기억
        '
        Me.chk사원_기억.AutoSize = True
        Me.chk사원_기억.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk사원_기억.Location = New System.Drawing.Point(143, 35)
        Me.chk사원_기억.Name = "chk사원_기억"
        Me.chk사원_기억.Size = New System.Drawing.Size(50, 19)
        Me.chk사원_기억.TabIndex = 195
        Me.chk사원_기억.Text = "사원"
        Me.chk사원_기억.UseVisualStyleBackColor = True
        '
        'chk계정_기억
        '
        Me.chk계정_기억.AutoSize = True
        Me.chk계정_기억.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk계정_기억.Location = New System.Drawing.Point(199, 35)
        Me.chk계정_기억.Name = "chk계정_기억"
        Me.chk계정_기억.Size = New System.Drawing.Size(50, 19)
        Me.chk계정_기억.TabIndex = 196
        Me.chk계정_기억.Text = "계정"
        Me.chk계정_기억.UseVisualStyleBackColor = True
        '
        'chk적요
        '
        Me.chk적요.AutoSize = True
        Me.chk적요.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk적요.Location = New System.Drawing.Point(255, 35)
        Me.chk적요.Name = "chk적요"
        Me.chk적요.Size = New System.Drawing.Size(50, 19)
        Me.chk적요.TabIndex = 197
        Me.chk적요.Text = "적요"
        Me.chk적요.UseVisualStyleBackColor = True
        '
        'rb당일기준
        '
        Me.rb당일기준.AutoSize = True
        Me.rb당일기준.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb당일기준.Location = New System.Drawing.Point(19, 131)
        Me.rb당일기준.Name = "rb당일기준"
        Me.rb당일기준.Size = New System.Drawing.Size(14, 13)
        Me.rb당일기준.TabIndex = 206
        Me.rb당일기준.TabStop = True
        Me.rb당일기준.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(39, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 15)
        Me.Label3.TabIndex = 207
        Me.Label3.Text = "당일기준"
        '
        'cb당일기준
        '
        Me.cb당일기준.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb당일기준.FormattingEnabled = True
        Me.cb당일기준.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cb당일기준.Location = New System.Drawing.Point(104, 123)
        Me.cb당일기준.Name = "cb당일기준"
        Me.cb당일기준.Size = New System.Drawing.Size(76, 23)
        Me.cb당일기준.TabIndex = 208
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(186, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 15)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "일자이전 미래전표 Cut-Off"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb조회기간동일)
        Me.GroupBox1.Controls.Add(Me.rb모든)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dt가수금)
        Me.GroupBox1.Controls.Add(Me.cb당일기준)
        Me.GroupBox1.Controls.Add(Me.lb가수금)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.rb기간설정)
        Me.GroupBox1.Controls.Add(Me.rb당일기준)
        Me.GroupBox1.Controls.Add(Me.bt더미)
        Me.GroupBox1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 166)
        Me.GroupBox1.TabIndex = 210
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "미래전표 Cut-Off"
        '
        'rb조회기간동일
        '
        Me.rb조회기간동일.AutoSize = True
        Me.rb조회기간동일.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb조회기간동일.ForeColor = System.Drawing.Color.Black
        Me.rb조회기간동일.Location = New System.Drawing.Point(19, 61)
        Me.rb조회기간동일.Name = "rb조회기간동일"
        Me.rb조회기간동일.Size = New System.Drawing.Size(311, 19)
        Me.rb조회기간동일.TabIndex = 213
        Me.rb조회기간동일.TabStop = True
        Me.rb조회기간동일.Text = "화면에 조회된 조회기간 시작일과 동일하게 적용"
        Me.rb조회기간동일.UseVisualStyleBackColor = True
        '
        'bt더미
        '
        Me.bt더미.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt더미.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt더미.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt더미.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt더미.ForeColor = System.Drawing.Color.White
        Me.bt더미.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt더미.Location = New System.Drawing.Point(114, 130)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(35, 13)
        Me.bt더미.TabIndex = 212
        Me.bt더미.TabStop = False
        Me.bt더미.Text = "더미버튼"
        Me.bt더미.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn전체선택)
        Me.GroupBox2.Controls.Add(Me.chk거래처_기억)
        Me.GroupBox2.Controls.Add(Me.chk품목_기억)
        Me.GroupBox2.Controls.Add(Me.chk사원_기억)
        Me.GroupBox2.Controls.Add(Me.chk적요)
        Me.GroupBox2.Controls.Add(Me.chk계정_기억)
        Me.GroupBox2.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(23, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 80)
        Me.GroupBox2.TabIndex = 211
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "조회기간에 대한 검색조건값 기억"
        '
        'btn전체선택
        '
        Me.btn전체선택.BackColor = System.Drawing.Color.Transparent
        Me.btn전체선택.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn전체선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn전체선택.Location = New System.Drawing.Point(332, 29)
        Me.btn전체선택.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn전체선택.Name = "btn전체선택"
        Me.btn전체선택.Size = New System.Drawing.Size(73, 28)
        Me.btn전체선택.TabIndex = 198
        Me.btn전체선택.Text = "전체선택"
        Me.btn전체선택.UseVisualStyleBackColor = False
        '
        'J_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(483, 359)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt저장)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(499, 398)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(499, 398)
        Me.Name = "J_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "기본환경 설정"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dt가수금 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents lb가수금 As System.Windows.Forms.Label
    Friend WithEvents rb모든 As System.Windows.Forms.RadioButton
    Friend WithEvents rb기간설정 As System.Windows.Forms.RadioButton
    Friend WithEvents chk거래처_기억 As System.Windows.Forms.CheckBox
    Friend WithEvents chk품목_기억 As System.Windows.Forms.CheckBox
    Friend WithEvents chk사원_기억 As System.Windows.Forms.CheckBox
    Friend WithEvents chk계정_기억 As System.Windows.Forms.CheckBox
    Friend WithEvents chk적요 As System.Windows.Forms.CheckBox
    Friend WithEvents rb당일기준 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb당일기준 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    Friend WithEvents rb조회기간동일 As System.Windows.Forms.RadioButton
    Friend WithEvents btn전체선택 As System.Windows.Forms.Button
End Class
