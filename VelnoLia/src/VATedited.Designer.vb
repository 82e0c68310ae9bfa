<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VATedited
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VATedited))
        Me.bt전자계산서 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.rd공급가변동 = New System.Windows.Forms.RadioButton
        Me.rd기재착오정정 = New System.Windows.Forms.RadioButton
        Me.rd계약해제 = New System.Windows.Forms.RadioButton
        Me.rd환입 = New System.Windows.Forms.RadioButton
        Me.rd신용장사후개설 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rd착오이중발급 = New System.Windows.Forms.RadioButton
        Me.Button5 = New System.Windows.Forms.Button
        Me.dt수정사유 = New System.Windows.Forms.DateTimePicker
        Me.bt작성일자 = New System.Windows.Forms.Button
        Me.dt작성 = New System.Windows.Forms.DateTimePicker
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt전자계산서
        '
        Me.bt전자계산서.BackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Blue
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(253, 12)
        Me.bt전자계산서.Name = "bt전자계산서"
        Me.bt전자계산서.Size = New System.Drawing.Size(114, 43)
        Me.bt전자계산서.TabIndex = 162
        Me.bt전자계산서.Text = "전송"
        Me.bt전자계산서.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(253, 61)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(114, 43)
        Me.bt취소.TabIndex = 161
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'rd공급가변동
        '
        Me.rd공급가변동.Location = New System.Drawing.Point(16, 50)
        Me.rd공급가변동.Name = "rd공급가변동"
        Me.rd공급가변동.Size = New System.Drawing.Size(135, 24)
        Me.rd공급가변동.TabIndex = 163
        Me.rd공급가변동.Text = "1. 공급가액 변동"
        '
        'rd기재착오정정
        '
        Me.rd기재착오정정.Checked = True
        Me.rd기재착오정정.Location = New System.Drawing.Point(16, 20)
        Me.rd기재착오정정.Name = "rd기재착오정정"
        Me.rd기재착오정정.Size = New System.Drawing.Size(135, 24)
        Me.rd기재착오정정.TabIndex = 164
        Me.rd기재착오정정.TabStop = True
        Me.rd기재착오정정.Text = "3. 기재착오 정정"
        '
        'rd계약해제
        '
        Me.rd계약해제.Location = New System.Drawing.Point(16, 110)
        Me.rd계약해제.Name = "rd계약해제"
        Me.rd계약해제.Size = New System.Drawing.Size(135, 24)
        Me.rd계약해제.TabIndex = 165
        Me.rd계약해제.Text = "4. 계약해제"
        '
        'rd환입
        '
        Me.rd환입.Location = New System.Drawing.Point(16, 80)
        Me.rd환입.Name = "rd환입"
        Me.rd환입.Size = New System.Drawing.Size(135, 24)
        Me.rd환입.TabIndex = 166
        Me.rd환입.Text = "2. 환입"
        '
        'rd신용장사후개설
        '
        Me.rd신용장사후개설.Location = New System.Drawing.Point(16, 140)
        Me.rd신용장사후개설.Name = "rd신용장사후개설"
        Me.rd신용장사후개설.Size = New System.Drawing.Size(135, 24)
        Me.rd신용장사후개설.TabIndex = 168
        Me.rd신용장사후개설.Text = "5. 신용장 사후개설"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd착오이중발급)
        Me.GroupBox1.Controls.Add(Me.rd기재착오정정)
        Me.GroupBox1.Controls.Add(Me.rd신용장사후개설)
        Me.GroupBox1.Controls.Add(Me.rd공급가변동)
        Me.GroupBox1.Controls.Add(Me.rd계약해제)
        Me.GroupBox1.Controls.Add(Me.rd환입)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 208)
        Me.GroupBox1.TabIndex = 169
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1.수정사유"
        '
        'rd착오이중발급
        '
        Me.rd착오이중발급.Location = New System.Drawing.Point(16, 170)
        Me.rd착오이중발급.Name = "rd착오이중발급"
        Me.rd착오이중발급.Size = New System.Drawing.Size(135, 24)
        Me.rd착오이중발급.TabIndex = 169
        Me.rd착오이중발급.Text = "6. 착오에 의한 이중발급"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.ForeColor = System.Drawing.Color.Blue
        Me.Button5.Location = New System.Drawing.Point(194, 152)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 173
        Me.Button5.Text = "수정사유발생일자"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt수정사유
        '
        Me.dt수정사유.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt수정사유.CustomFormat = "-    -"
        Me.dt수정사유.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt수정사유.Location = New System.Drawing.Point(276, 152)
        Me.dt수정사유.Name = "dt수정사유"
        Me.dt수정사유.Size = New System.Drawing.Size(91, 21)
        Me.dt수정사유.TabIndex = 172
        '
        'bt작성일자
        '
        Me.bt작성일자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt작성일자.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt작성일자.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt작성일자.Location = New System.Drawing.Point(194, 183)
        Me.bt작성일자.Name = "bt작성일자"
        Me.bt작성일자.Size = New System.Drawing.Size(75, 23)
        Me.bt작성일자.TabIndex = 171
        Me.bt작성일자.Text = "작성일자"
        Me.bt작성일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt작성
        '
        Me.dt작성.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt작성.CustomFormat = "-    -"
        Me.dt작성.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt작성.Location = New System.Drawing.Point(276, 183)
        Me.dt작성.Name = "dt작성"
        Me.dt작성.Size = New System.Drawing.Size(92, 21)
        Me.dt작성.TabIndex = 170
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(263, 232)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(104, 30)
        Me.bt도움말.TabIndex = 174
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 235)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(245, 27)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "하나의 작성일자 내에서 수정사유가 같지 않으면 수정전자계산서를 2건이상 발행하여야 합니다"
        '
        'VATedited
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 271)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.dt수정사유)
        Me.Controls.Add(Me.bt작성일자)
        Me.Controls.Add(Me.dt작성)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt전자계산서)
        Me.Controls.Add(Me.bt취소)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VATedited"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "수정전자계산서 발행사유선택"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents rd공급가변동 As System.Windows.Forms.RadioButton
    Friend WithEvents rd기재착오정정 As System.Windows.Forms.RadioButton
    Friend WithEvents rd계약해제 As System.Windows.Forms.RadioButton
    Friend WithEvents rd환입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd신용장사후개설 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents dt수정사유 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt작성일자 As System.Windows.Forms.Button
    Friend WithEvents dt작성 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd착오이중발급 As System.Windows.Forms.RadioButton
End Class
