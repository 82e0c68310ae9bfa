<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Desk직원게시판작성
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tb내용 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents tb제목 As System.Windows.Forms.TextBox
    Friend WithEvents cb자주사용 As System.Windows.Forms.ComboBox
    Friend WithEvents ck문서공개 As System.Windows.Forms.CheckBox
    Friend WithEvents ck갱신일자저장 As System.Windows.Forms.CheckBox
    Friend WithEvents ck갱신직원명저장 As System.Windows.Forms.CheckBox
    Friend WithEvents ck카운트ZERO As System.Windows.Forms.CheckBox
    Friend WithEvents bt거래처검색 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt업데이트처리 As System.Windows.Forms.Button
    Friend WithEvents bt공지발송 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Desk직원게시판작성))
        Me.tb내용 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.tb제목 = New System.Windows.Forms.TextBox
        Me.cb자주사용 = New System.Windows.Forms.ComboBox
        Me.ck문서공개 = New System.Windows.Forms.CheckBox
        Me.bt공지발송 = New System.Windows.Forms.Button
        Me.ck갱신일자저장 = New System.Windows.Forms.CheckBox
        Me.ck갱신직원명저장 = New System.Windows.Forms.CheckBox
        Me.ck카운트ZERO = New System.Windows.Forms.CheckBox
        Me.bt거래처검색 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt업데이트처리 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'tb내용
        '
        Me.tb내용.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb내용.Location = New System.Drawing.Point(0, 0)
        Me.tb내용.Multiline = True
        Me.tb내용.Name = "tb내용"
        Me.tb내용.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb내용.Size = New System.Drawing.Size(648, 458)
        Me.tb내용.TabIndex = 1
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(517, 509)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(65, 40)
        Me.bt저장.TabIndex = 5
        Me.bt저장.Text = "저장"
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(583, 509)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(65, 40)
        Me.bt종료.TabIndex = 6
        Me.bt종료.Text = "종료"
        '
        'tb제목
        '
        Me.tb제목.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb제목.BackColor = System.Drawing.SystemColors.Window
        Me.tb제목.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb제목.Location = New System.Drawing.Point(8, 511)
        Me.tb제목.Name = "tb제목"
        Me.tb제목.Size = New System.Drawing.Size(437, 21)
        Me.tb제목.TabIndex = 0
        '
        'cb자주사용
        '
        Me.cb자주사용.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb자주사용.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb자주사용.Location = New System.Drawing.Point(8, 488)
        Me.cb자주사용.MaxDropDownItems = 40
        Me.cb자주사용.Name = "cb자주사용"
        Me.cb자주사용.Size = New System.Drawing.Size(437, 20)
        Me.cb자주사용.TabIndex = 88
        '
        'ck문서공개
        '
        Me.ck문서공개.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck문서공개.Location = New System.Drawing.Point(451, 491)
        Me.ck문서공개.Name = "ck문서공개"
        Me.ck문서공개.Size = New System.Drawing.Size(152, 15)
        Me.ck문서공개.TabIndex = 89
        Me.ck문서공개.Text = "문서공개"
        '
        'bt공지발송
        '
        Me.bt공지발송.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt공지발송.Location = New System.Drawing.Point(451, 509)
        Me.bt공지발송.Name = "bt공지발송"
        Me.bt공지발송.Size = New System.Drawing.Size(65, 40)
        Me.bt공지발송.TabIndex = 90
        Me.bt공지발송.Text = "공지발송"
        '
        'ck갱신일자저장
        '
        Me.ck갱신일자저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck갱신일자저장.AutoSize = True
        Me.ck갱신일자저장.Location = New System.Drawing.Point(130, 536)
        Me.ck갱신일자저장.Name = "ck갱신일자저장"
        Me.ck갱신일자저장.Size = New System.Drawing.Size(100, 16)
        Me.ck갱신일자저장.TabIndex = 91
        Me.ck갱신일자저장.Text = "날자변경시"
        '
        'ck갱신직원명저장
        '
        Me.ck갱신직원명저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck갱신직원명저장.AutoSize = True
        Me.ck갱신직원명저장.Location = New System.Drawing.Point(8, 536)
        Me.ck갱신직원명저장.Name = "ck갱신직원명저장"
        Me.ck갱신직원명저장.Size = New System.Drawing.Size(112, 16)
        Me.ck갱신직원명저장.TabIndex = 92
        Me.ck갱신직원명저장.Text = "직원변경시"
        '
        'ck카운트ZERO
        '
        Me.ck카운트ZERO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck카운트ZERO.AutoSize = True
        Me.ck카운트ZERO.Location = New System.Drawing.Point(347, 536)
        Me.ck카운트ZERO.Name = "ck카운트ZERO"
        Me.ck카운트ZERO.Size = New System.Drawing.Size(93, 16)
        Me.ck카운트ZERO.TabIndex = 93
        Me.ck카운트ZERO.Text = "카운트NEXT"
        '
        'bt거래처검색
        '
        Me.bt거래처검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt거래처검색.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt거래처검색.Location = New System.Drawing.Point(105, 462)
        Me.bt거래처검색.Name = "bt거래처검색"
        Me.bt거래처검색.Size = New System.Drawing.Size(76, 23)
        Me.bt거래처검색.TabIndex = 95
        Me.bt거래처검색.TabStop = False
        Me.bt거래처검색.Text = "거래처검색"
        Me.bt거래처검색.UseVisualStyleBackColor = True
        '
        'tb거래처
        '
        Me.tb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래처.ForeColor = System.Drawing.Color.Blue
        Me.tb거래처.Location = New System.Drawing.Point(8, 462)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(95, 22)
        Me.tb거래처.TabIndex = 94
        Me.tb거래처.TabStop = False
        '
        'dt1
        '
        Me.dt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "yyyy-M-d"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(235, 533)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(93, 21)
        Me.dt1.TabIndex = 96
        '
        'bt업데이트처리
        '
        Me.bt업데이트처리.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt업데이트처리.AutoSize = True
        Me.bt업데이트처리.Location = New System.Drawing.Point(451, 464)
        Me.bt업데이트처리.Name = "bt업데이트처리"
        Me.bt업데이트처리.Size = New System.Drawing.Size(91, 23)
        Me.bt업데이트처리.TabIndex = 97
        Me.bt업데이트처리.TabStop = False
        Me.bt업데이트처리.Text = "업데이트처리"
        Me.bt업데이트처리.UseVisualStyleBackColor = True
        '
        'Desk직원게시판작성
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(648, 555)
        Me.Controls.Add(Me.bt업데이트처리)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt거래처검색)
        Me.Controls.Add(Me.tb거래처)
        Me.Controls.Add(Me.ck카운트ZERO)
        Me.Controls.Add(Me.ck갱신직원명저장)
        Me.Controls.Add(Me.ck갱신일자저장)
        Me.Controls.Add(Me.bt공지발송)
        Me.Controls.Add(Me.ck문서공개)
        Me.Controls.Add(Me.cb자주사용)
        Me.Controls.Add(Me.tb제목)
        Me.Controls.Add(Me.tb내용)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt종료)
        Me.Name = "Desk직원게시판작성"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "게시판 작성"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
