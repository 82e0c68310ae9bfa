<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class J_Setting1906
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        'resources를 위한 리소스 관리자
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_Setting1906))
        Me.dt가수금 = New System.Windows.Forms.DateTimePicker()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.lb가수금 = New System.Windows.Forms.Label()
        Me.rb모든 = New System.Windows.Forms.RadioButton()
        Me.rb기간설정 = New System.Windows.Forms.RadioButton()
        Me.chk거래처_기억 = New System.Windows.Forms.CheckBox()
        Me.chk품목_기억 = New System.Windows.Forms.CheckBox()
        Me.chk사원_기억 = New System.Windows.Forms.CheckBox()
        Me.chk적요 = New System.Windows.Forms.CheckBox()
        Me.rb당일기준 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb당일기준 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb조회기간동일 = New System.Windows.Forms.RadioButton()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk받을카드 = New System.Windows.Forms.CheckBox()
        Me.btn전체선택 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cb전표구분1 = New System.Windows.Forms.ComboBox()
        Me.lb전표1 = New System.Windows.Forms.Label()
        Me.lb전표2 = New System.Windows.Forms.Label()
        Me.cb전표구분2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt가수금
        '
        Me.dt가수금.CalendarFont = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt가수금.CustomFormat = "yyyy년 M월 d일 dddd"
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
        Me.bt저장.Location = New System.Drawing.Point(156, 380)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(182, 35)
        Me.bt저장.TabIndex = 187
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "적용"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'lb가수금
        '
        Me.lb가수금.AutoSize = True
        Me.lb가수금.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb가수금.ForeColor = System.Drawing.Color.Black
        Me.lb가수금.Location = New System.Drawing.Point(186, 95)
        Me.lb가수금.Name = "lb가수금"
        Me.lb가수금.Size = New System.Drawing.Size(205, 15)
        Me.lb가수금.TabIndex = 188
        Me.lb가수금.Text = "한번 클릭으로 년월일 변경 가능합니다"
        '
        'rb모든
        '
        Me.rb모든.AutoSize = True
        Me.rb모든.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb모든.ForeColor = System.Drawing.Color.Black
        Me.rb모든.Location = New System.Drawing.Point(19, 32)
        Me.rb모든.Name = "rb모든"
        Me.rb모든.Size = New System.Drawing.Size(223, 19)
        Me.rb모든.TabIndex = 190
        Me.rb모든.TabStop = True
        Me.rb모든.Text = "()모든 내역 (전체기간을 조회합니다)"
        Me.rb모든.UseVisualStyleBackColor = True
        '
        'rb기간설정
        '
        Me.rb기간설정.AutoSize = True
        Me.rb기간설정.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.chk거래처_기억.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.chk품목_기억.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.chk사원_기억.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk사원_기억.Location = New System.Drawing.Point(143, 35)
        Me.chk사원_기억.Name = "chk사원_기억"
        Me.chk사원_기억.Size = New System.Drawing.Size(50, 19)
        Me.chk사원_기억.TabIndex = 195
        Me.chk사원_기억.Text = "사원"
        Me.chk사원_기억.UseVisualStyleBackColor = True
        '
        'chk적요
        '
        Me.chk적요.AutoSize = True
        Me.chk적요.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk적요.Location = New System.Drawing.Point(199, 35)
        Me.chk적요.Name = "chk적요"
        Me.chk적요.Size = New System.Drawing.Size(50, 19)
        Me.chk적요.TabIndex = 197
        Me.chk적요.Text = "적요"
        Me.chk적요.UseVisualStyleBackColor = True
        '
        'rb당일기준
        '
        Me.rb당일기준.AutoSize = True
        Me.rb당일기준.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.Label3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.cb당일기준.Items.AddRange(New Object() {"당일", "어제", "금주", "이달", "올해", "전체"})
        Me.cb당일기준.Location = New System.Drawing.Point(104, 123)
        Me.cb당일기준.Name = "cb당일기준"
        Me.cb당일기준.Size = New System.Drawing.Size(76, 23)
        Me.cb당일기준.TabIndex = 208
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(186, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(177, 15)
        Me.Label4.TabIndex = 209
        Me.Label4.Text = "No. 날짜 변경은 없습니다"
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
        Me.GroupBox1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 166)
        Me.GroupBox1.TabIndex = 210
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ">> 조회기간 설정"
        '
        'rb조회기간동일
        '
        Me.rb조회기간동일.AutoSize = True
        Me.rb조회기간동일.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rb조회기간동일.ForeColor = System.Drawing.Color.Black
        Me.rb조회기간동일.Location = New System.Drawing.Point(19, 61)
        Me.rb조회기간동일.Name = "rb조회기간동일"
        Me.rb조회기간동일.Size = New System.Drawing.Size(311, 19)
        Me.rb조회기간동일.TabIndex = 213
        Me.rb조회기간동일.TabStop = True
        Me.rb조회기간동일.Text = "(조회기간동일) 조회기간과 동일한 날짜를 표시합니다"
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
        Me.bt더미.Text = "더미"
        Me.bt더미.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk받을카드)
        Me.GroupBox2.Controls.Add(Me.btn전체선택)
        Me.GroupBox2.Controls.Add(Me.chk거래처_기억)
        Me.GroupBox2.Controls.Add(Me.chk품목_기억)
        Me.GroupBox2.Controls.Add(Me.chk사원_기억)
        Me.GroupBox2.Controls.Add(Me.chk적요)
        Me.GroupBox2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(23, 193)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 80)
        Me.GroupBox2.TabIndex = 211
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ">> 조회항목 설정"
        '
        'chk받을카드
        '
        Me.chk받을카드.AutoSize = True
        Me.chk받을카드.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk받을카드.Location = New System.Drawing.Point(255, 35)
        Me.chk받을카드.Name = "chk받을카드"
        Me.chk받을카드.Size = New System.Drawing.Size(74, 19)
        Me.chk받을카드.TabIndex = 199
        Me.chk받을카드.Text = "받을카드"
        Me.chk받을카드.UseVisualStyleBackColor = True
        Me.chk받을카드.Visible = False
        '
        'btn전체선택
        '
        Me.btn전체선택.BackColor = System.Drawing.Color.Transparent
        Me.btn전체선택.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn전체선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn전체선택.Location = New System.Drawing.Point(332, 29)
        Me.btn전체선택.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn전체선택.Name = "btn전체선택"
        Me.btn전체선택.Size = New System.Drawing.Size(73, 28)
        Me.btn전체선택.TabIndex = 198
        Me.btn전체선택.Text = "선    택"
        Me.btn전체선택.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lb전표2)
        Me.GroupBox3.Controls.Add(Me.cb전표구분2)
        Me.GroupBox3.Controls.Add(Me.lb전표1)
        Me.GroupBox3.Controls.Add(Me.cb전표구분1)
        Me.GroupBox3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(23, 279)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(434, 80)
        Me.GroupBox3.TabIndex = 212
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ">> 전표1 전표2"
        '
        'cb전표구분1
        '
        Me.cb전표구분1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb전표구분1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb전표구분1.FormattingEnabled = True
        Me.cb전표구분1.Items.AddRange(New Object() {"발생, 결제 ", "예정(만기), 결제", "받을어음, 거래취소", "발행어음", "발생, 도중정산", "발생, 완불정산"})
        Me.cb전표구분1.Location = New System.Drawing.Point(92, 33)
        Me.cb전표구분1.Name = "cb전표구분1"
        Me.cb전표구분1.Size = New System.Drawing.Size(103, 23)
        Me.cb전표구분1.TabIndex = 209
        '
        'lb전표1
        '
        Me.lb전표1.AutoSize = True
        Me.lb전표1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전표1.ForeColor = System.Drawing.Color.Black
        Me.lb전표1.Location = New System.Drawing.Point(16, 36)
        Me.lb전표1.Name = "lb전표1"
        Me.lb전표1.Size = New System.Drawing.Size(70, 15)
        Me.lb전표1.TabIndex = 210
        Me.lb전표1.Text = "전표구분1"
        '
        'lb전표2
        '
        Me.lb전표2.AutoSize = True
        Me.lb전표2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb전표2.ForeColor = System.Drawing.Color.Black
        Me.lb전표2.Location = New System.Drawing.Point(226, 36)
        Me.lb전표2.Name = "lb전표2"
        Me.lb전표2.Size = New System.Drawing.Size(70, 15)
        Me.lb전표2.TabIndex = 212
        Me.lb전표2.Text = "전표구분2"
        '
        'cb전표구분2
        '
        Me.cb전표구분2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb전표구분2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb전표구분2.FormattingEnabled = True
        Me.cb전표구분2.Items.AddRange(New Object() {"발생, 결제 ", "예정(만기), 결제", "받을어음, 거래취소", "발행어음", "발생, 도중정산", "발생, 완불정산"})
        Me.cb전표구분2.Location = New System.Drawing.Point(302, 33)
        Me.cb전표구분2.Name = "cb전표구분2"
        Me.cb전표구분2.Size = New System.Drawing.Size(103, 23)
        Me.cb전표구분2.TabIndex = 211
        '
        'J_Setting1906
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(483, 445)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt저장)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(499, 398)
        Me.Name = "J_Setting1906"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "조회기간 및 기준설정"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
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
    Friend WithEvents chk받을카드 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cb전표구분1 As System.Windows.Forms.ComboBox
    Friend WithEvents lb전표2 As System.Windows.Forms.Label
    Friend WithEvents cb전표구분2 As System.Windows.Forms.ComboBox
    Friend WithEvents lb전표1 As System.Windows.Forms.Label
End Class
