Partial Class MemberGtNew
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MemberGtNew))
        Me.bt매입처 = New System.Windows.Forms.Button
        Me.bturl입력 = New System.Windows.Forms.Button
        Me.tb메모 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ck확대 = New System.Windows.Forms.CheckBox
        Me.bt사진삭제 = New System.Windows.Forms.Button
        Me.bt확대 = New System.Windows.Forms.Button
        Me.tb위치 = New System.Windows.Forms.TextBox
        Me.tb비고4 = New System.Windows.Forms.TextBox
        Me.tb나이2 = New System.Windows.Forms.TextBox
        Me.tb비고2 = New System.Windows.Forms.TextBox
        Me.tb비고3 = New System.Windows.Forms.TextBox
        Me.tb비고1 = New System.Windows.Forms.TextBox
        Me.tb주소2 = New System.Windows.Forms.TextBox
        Me.tb우편번호2 = New System.Windows.Forms.TextBox
        Me.tb주소1 = New System.Windows.Forms.TextBox
        Me.tb우편번호1 = New System.Windows.Forms.TextBox
        Me.tb자녀나이 = New System.Windows.Forms.TextBox
        Me.tb결혼후 = New System.Windows.Forms.TextBox
        Me.tb생일음력 = New System.Windows.Forms.TextBox
        Me.tb팩스 = New System.Windows.Forms.TextBox
        Me.tb휴대폰 = New System.Windows.Forms.TextBox
        Me.tb전화 = New System.Windows.Forms.TextBox
        Me.tb자녀수 = New System.Windows.Forms.TextBox
        Me.tb가족수 = New System.Windows.Forms.TextBox
        Me.tb나이 = New System.Windows.Forms.TextBox
        Me.tb이메일 = New System.Windows.Forms.TextBox
        Me.tb특이사항 = New System.Windows.Forms.TextBox
        Me.tb직위 = New System.Windows.Forms.TextBox
        Me.tb직책 = New System.Windows.Forms.TextBox
        Me.tb부서 = New System.Windows.Forms.TextBox
        Me.tb직장 = New System.Windows.Forms.TextBox
        Me.tb관리코드 = New System.Windows.Forms.TextBox
        Me.tb성명 = New System.Windows.Forms.TextBox
        Me.bt사진찾기 = New System.Windows.Forms.Button
        Me.pb품목사진 = New System.Windows.Forms.PictureBox
        Me.bt우편번호2 = New System.Windows.Forms.Button
        Me.bt우편번호1 = New System.Windows.Forms.Button
        Me.bt중복검사 = New System.Windows.Forms.Button
        Me.cb성별 = New System.Windows.Forms.ComboBox
        Me.dt생일 = New System.Windows.Forms.DateTimePicker
        Me.dt결혼 = New System.Windows.Forms.DateTimePicker
        Me.dt등록 = New System.Windows.Forms.DateTimePicker
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb이메일 = New System.Windows.Forms.ComboBox
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt매입처
        '
        Me.bt매입처.BackColor = System.Drawing.Color.Transparent
        Me.bt매입처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt매입처.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt매입처.Location = New System.Drawing.Point(208, 91)
        Me.bt매입처.Name = "bt매입처"
        Me.bt매입처.Size = New System.Drawing.Size(48, 24)
        Me.bt매입처.TabIndex = 135
        Me.bt매입처.TabStop = False
        Me.bt매입처.Text = "매입처"
        Me.bt매입처.UseVisualStyleBackColor = False
        '
        'bturl입력
        '
        Me.bturl입력.BackColor = System.Drawing.Color.Transparent
        Me.bturl입력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bturl입력.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bturl입력.Location = New System.Drawing.Point(347, 528)
        Me.bturl입력.Name = "bturl입력"
        Me.bturl입력.Size = New System.Drawing.Size(43, 40)
        Me.bturl입력.TabIndex = 134
        Me.bturl입력.TabStop = False
        Me.bturl입력.Text = "폴더"
        Me.bturl입력.UseVisualStyleBackColor = False
        '
        'tb메모
        '
        Me.tb메모.BackColor = System.Drawing.Color.White
        Me.tb메모.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb메모.Location = New System.Drawing.Point(380, 268)
        Me.tb메모.Multiline = True
        Me.tb메모.Name = "tb메모"
        Me.tb메모.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb메모.Size = New System.Drawing.Size(381, 120)
        Me.tb메모.TabIndex = 119
        Me.tb메모.Text = "5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(345, 272)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 133
        Me.Label1.Text = "메모"
        '
        'ck확대
        '
        Me.ck확대.BackColor = System.Drawing.Color.Transparent
        Me.ck확대.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ck확대.Location = New System.Drawing.Point(496, 531)
        Me.ck확대.Name = "ck확대"
        Me.ck확대.Size = New System.Drawing.Size(48, 36)
        Me.ck확대.TabIndex = 132
        Me.ck확대.Text = "품목사진 크게"
        Me.ck확대.UseVisualStyleBackColor = False
        '
        'bt사진삭제
        '
        Me.bt사진삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt사진삭제.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사진삭제.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt사진삭제.Location = New System.Drawing.Point(446, 528)
        Me.bt사진삭제.Name = "bt사진삭제"
        Me.bt사진삭제.Size = New System.Drawing.Size(44, 40)
        Me.bt사진삭제.TabIndex = 131
        Me.bt사진삭제.TabStop = False
        Me.bt사진삭제.Text = "사진삭제"
        Me.bt사진삭제.UseVisualStyleBackColor = False
        '
        'bt확대
        '
        Me.bt확대.BackColor = System.Drawing.Color.Transparent
        Me.bt확대.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt확대.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt확대.Location = New System.Drawing.Point(396, 529)
        Me.bt확대.Name = "bt확대"
        Me.bt확대.Size = New System.Drawing.Size(44, 40)
        Me.bt확대.TabIndex = 125
        Me.bt확대.TabStop = False
        Me.bt확대.Text = "이동X"
        Me.bt확대.UseVisualStyleBackColor = False
        '
        'tb위치
        '
        Me.tb위치.BackColor = System.Drawing.Color.White
        Me.tb위치.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb위치.Location = New System.Drawing.Point(82, 528)
        Me.tb위치.Multiline = True
        Me.tb위치.Name = "tb위치"
        Me.tb위치.ReadOnly = True
        Me.tb위치.Size = New System.Drawing.Size(173, 40)
        Me.tb위치.TabIndex = 124
        Me.tb위치.Text = "품목사진"
        '
        'tb비고4
        '
        Me.tb비고4.BackColor = System.Drawing.Color.White
        Me.tb비고4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고4.Location = New System.Drawing.Point(380, 485)
        Me.tb비고4.Name = "tb비고4"
        Me.tb비고4.Size = New System.Drawing.Size(381, 21)
        Me.tb비고4.TabIndex = 123
        Me.tb비고4.Text = "5"
        '
        'tb나이2
        '
        Me.tb나이2.BackColor = System.Drawing.Color.White
        Me.tb나이2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb나이2.Location = New System.Drawing.Point(786, 22)
        Me.tb나이2.Name = "tb나이2"
        Me.tb나이2.Size = New System.Drawing.Size(27, 21)
        Me.tb나이2.TabIndex = 94
        Me.tb나이2.Text = "5"
        '
        'tb비고2
        '
        Me.tb비고2.BackColor = System.Drawing.Color.White
        Me.tb비고2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고2.Location = New System.Drawing.Point(380, 429)
        Me.tb비고2.Name = "tb비고2"
        Me.tb비고2.Size = New System.Drawing.Size(381, 21)
        Me.tb비고2.TabIndex = 121
        Me.tb비고2.Text = "7"
        '
        'tb비고3
        '
        Me.tb비고3.BackColor = System.Drawing.Color.White
        Me.tb비고3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고3.Location = New System.Drawing.Point(380, 457)
        Me.tb비고3.Name = "tb비고3"
        Me.tb비고3.Size = New System.Drawing.Size(381, 21)
        Me.tb비고3.TabIndex = 122
        Me.tb비고3.Text = "6"
        '
        'tb비고1
        '
        Me.tb비고1.BackColor = System.Drawing.Color.White
        Me.tb비고1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고1.Location = New System.Drawing.Point(380, 401)
        Me.tb비고1.Name = "tb비고1"
        Me.tb비고1.Size = New System.Drawing.Size(381, 21)
        Me.tb비고1.TabIndex = 120
        Me.tb비고1.Text = "8"
        '
        'tb주소2
        '
        Me.tb주소2.BackColor = System.Drawing.Color.White
        Me.tb주소2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb주소2.Location = New System.Drawing.Point(380, 232)
        Me.tb주소2.Name = "tb주소2"
        Me.tb주소2.Size = New System.Drawing.Size(381, 21)
        Me.tb주소2.TabIndex = 114
        Me.tb주소2.Text = "9"
        '
        'tb우편번호2
        '
        Me.tb우편번호2.BackColor = System.Drawing.Color.White
        Me.tb우편번호2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb우편번호2.Location = New System.Drawing.Point(480, 162)
        Me.tb우편번호2.Name = "tb우편번호2"
        Me.tb우편번호2.Size = New System.Drawing.Size(60, 21)
        Me.tb우편번호2.TabIndex = 108
        Me.tb우편번호2.Text = "4"
        '
        'tb주소1
        '
        Me.tb주소1.BackColor = System.Drawing.Color.White
        Me.tb주소1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb주소1.Location = New System.Drawing.Point(380, 197)
        Me.tb주소1.Name = "tb주소1"
        Me.tb주소1.Size = New System.Drawing.Size(381, 21)
        Me.tb주소1.TabIndex = 111
        Me.tb주소1.Text = "3"
        '
        'tb우편번호1
        '
        Me.tb우편번호1.BackColor = System.Drawing.Color.White
        Me.tb우편번호1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb우편번호1.Location = New System.Drawing.Point(380, 162)
        Me.tb우편번호1.Name = "tb우편번호1"
        Me.tb우편번호1.Size = New System.Drawing.Size(60, 21)
        Me.tb우편번호1.TabIndex = 107
        Me.tb우편번호1.Text = "4"
        '
        'tb자녀나이
        '
        Me.tb자녀나이.BackColor = System.Drawing.Color.White
        Me.tb자녀나이.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb자녀나이.Location = New System.Drawing.Point(665, 125)
        Me.tb자녀나이.Name = "tb자녀나이"
        Me.tb자녀나이.Size = New System.Drawing.Size(27, 21)
        Me.tb자녀나이.TabIndex = 104
        Me.tb자녀나이.Text = "5"
        '
        'tb결혼후
        '
        Me.tb결혼후.BackColor = System.Drawing.Color.White
        Me.tb결혼후.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb결혼후.Location = New System.Drawing.Point(665, 92)
        Me.tb결혼후.Name = "tb결혼후"
        Me.tb결혼후.ReadOnly = True
        Me.tb결혼후.Size = New System.Drawing.Size(150, 21)
        Me.tb결혼후.TabIndex = 100
        Me.tb결혼후.Text = "6"
        '
        'tb생일음력
        '
        Me.tb생일음력.BackColor = System.Drawing.Color.White
        Me.tb생일음력.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb생일음력.Location = New System.Drawing.Point(665, 57)
        Me.tb생일음력.Name = "tb생일음력"
        Me.tb생일음력.Size = New System.Drawing.Size(150, 21)
        Me.tb생일음력.TabIndex = 97
        Me.tb생일음력.Text = "3"
        '
        'tb팩스
        '
        Me.tb팩스.BackColor = System.Drawing.Color.White
        Me.tb팩스.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb팩스.Location = New System.Drawing.Point(105, 302)
        Me.tb팩스.Name = "tb팩스"
        Me.tb팩스.Size = New System.Drawing.Size(151, 21)
        Me.tb팩스.TabIndex = 117
        Me.tb팩스.Text = "7"
        '
        'tb휴대폰
        '
        Me.tb휴대폰.BackColor = System.Drawing.Color.White
        Me.tb휴대폰.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb휴대폰.Location = New System.Drawing.Point(105, 267)
        Me.tb휴대폰.Name = "tb휴대폰"
        Me.tb휴대폰.Size = New System.Drawing.Size(151, 21)
        Me.tb휴대폰.TabIndex = 116
        Me.tb휴대폰.Text = "6"
        '
        'tb전화
        '
        Me.tb전화.BackColor = System.Drawing.Color.White
        Me.tb전화.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전화.Location = New System.Drawing.Point(105, 232)
        Me.tb전화.Name = "tb전화"
        Me.tb전화.Size = New System.Drawing.Size(151, 21)
        Me.tb전화.TabIndex = 113
        Me.tb전화.Text = "5"
        '
        'tb자녀수
        '
        Me.tb자녀수.BackColor = System.Drawing.Color.White
        Me.tb자녀수.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb자녀수.Location = New System.Drawing.Point(513, 127)
        Me.tb자녀수.Name = "tb자녀수"
        Me.tb자녀수.Size = New System.Drawing.Size(27, 21)
        Me.tb자녀수.TabIndex = 103
        Me.tb자녀수.Text = "5"
        '
        'tb가족수
        '
        Me.tb가족수.BackColor = System.Drawing.Color.White
        Me.tb가족수.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb가족수.Location = New System.Drawing.Point(380, 127)
        Me.tb가족수.Name = "tb가족수"
        Me.tb가족수.Size = New System.Drawing.Size(27, 21)
        Me.tb가족수.TabIndex = 102
        Me.tb가족수.Text = "5"
        '
        'tb나이
        '
        Me.tb나이.BackColor = System.Drawing.Color.White
        Me.tb나이.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb나이.Location = New System.Drawing.Point(665, 22)
        Me.tb나이.Name = "tb나이"
        Me.tb나이.Size = New System.Drawing.Size(27, 21)
        Me.tb나이.TabIndex = 93
        Me.tb나이.Text = "5"
        '
        'tb이메일
        '
        Me.tb이메일.BackColor = System.Drawing.Color.White
        Me.tb이메일.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb이메일.Location = New System.Drawing.Point(105, 337)
        Me.tb이메일.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.tb이메일.Name = "tb이메일"
        Me.tb이메일.Size = New System.Drawing.Size(151, 21)
        Me.tb이메일.TabIndex = 118
        Me.tb이메일.Text = "7"
        '
        'tb특이사항
        '
        Me.tb특이사항.BackColor = System.Drawing.Color.White
        Me.tb특이사항.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb특이사항.Location = New System.Drawing.Point(665, 162)
        Me.tb특이사항.Name = "tb특이사항"
        Me.tb특이사항.Size = New System.Drawing.Size(150, 21)
        Me.tb특이사항.TabIndex = 109
        Me.tb특이사항.Text = "6"
        '
        'tb직위
        '
        Me.tb직위.BackColor = System.Drawing.Color.White
        Me.tb직위.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb직위.Location = New System.Drawing.Point(105, 197)
        Me.tb직위.Name = "tb직위"
        Me.tb직위.Size = New System.Drawing.Size(151, 21)
        Me.tb직위.TabIndex = 110
        Me.tb직위.Text = "7"
        '
        'tb직책
        '
        Me.tb직책.BackColor = System.Drawing.Color.White
        Me.tb직책.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb직책.Location = New System.Drawing.Point(105, 162)
        Me.tb직책.Name = "tb직책"
        Me.tb직책.Size = New System.Drawing.Size(151, 21)
        Me.tb직책.TabIndex = 106
        Me.tb직책.Text = "4"
        '
        'tb부서
        '
        Me.tb부서.BackColor = System.Drawing.Color.White
        Me.tb부서.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부서.Location = New System.Drawing.Point(105, 127)
        Me.tb부서.Name = "tb부서"
        Me.tb부서.Size = New System.Drawing.Size(151, 21)
        Me.tb부서.TabIndex = 101
        Me.tb부서.Text = "5"
        '
        'tb직장
        '
        Me.tb직장.BackColor = System.Drawing.Color.White
        Me.tb직장.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb직장.Location = New System.Drawing.Point(105, 92)
        Me.tb직장.Name = "tb직장"
        Me.tb직장.Size = New System.Drawing.Size(96, 21)
        Me.tb직장.TabIndex = 98
        Me.tb직장.Text = "4"
        '
        'tb관리코드
        '
        Me.tb관리코드.BackColor = System.Drawing.Color.White
        Me.tb관리코드.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb관리코드.Location = New System.Drawing.Point(105, 57)
        Me.tb관리코드.Name = "tb관리코드"
        Me.tb관리코드.Size = New System.Drawing.Size(150, 21)
        Me.tb관리코드.TabIndex = 95
        Me.tb관리코드.Text = "3"
        '
        'tb성명
        '
        Me.tb성명.BackColor = System.Drawing.Color.White
        Me.tb성명.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb성명.Location = New System.Drawing.Point(105, 22)
        Me.tb성명.Name = "tb성명"
        Me.tb성명.Size = New System.Drawing.Size(150, 21)
        Me.tb성명.TabIndex = 91
        Me.tb성명.Text = "1"
        '
        'bt사진찾기
        '
        Me.bt사진찾기.BackColor = System.Drawing.Color.Transparent
        Me.bt사진찾기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사진찾기.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt사진찾기.Location = New System.Drawing.Point(295, 528)
        Me.bt사진찾기.Name = "bt사진찾기"
        Me.bt사진찾기.Size = New System.Drawing.Size(44, 40)
        Me.bt사진찾기.TabIndex = 126
        Me.bt사진찾기.TabStop = False
        Me.bt사진찾기.Text = "찾기"
        Me.bt사진찾기.UseVisualStyleBackColor = False
        '
        'pb품목사진
        '
        Me.pb품목사진.BackColor = System.Drawing.Color.White
        Me.pb품목사진.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pb품목사진.Location = New System.Drawing.Point(20, 374)
        Me.pb품목사진.Name = "pb품목사진"
        Me.pb품목사진.Size = New System.Drawing.Size(236, 140)
        Me.pb품목사진.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb품목사진.TabIndex = 130
        Me.pb품목사진.TabStop = False
        '
        'bt우편번호2
        '
        Me.bt우편번호2.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt우편번호2.Location = New System.Drawing.Point(765, 230)
        Me.bt우편번호2.Name = "bt우편번호2"
        Me.bt우편번호2.Size = New System.Drawing.Size(48, 24)
        Me.bt우편번호2.TabIndex = 115
        Me.bt우편번호2.TabStop = False
        Me.bt우편번호2.Text = "우편"
        Me.bt우편번호2.UseVisualStyleBackColor = False
        '
        'bt우편번호1
        '
        Me.bt우편번호1.BackColor = System.Drawing.Color.Transparent
        Me.bt우편번호1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt우편번호1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt우편번호1.Location = New System.Drawing.Point(765, 195)
        Me.bt우편번호1.Name = "bt우편번호1"
        Me.bt우편번호1.Size = New System.Drawing.Size(48, 24)
        Me.bt우편번호1.TabIndex = 112
        Me.bt우편번호1.TabStop = False
        Me.bt우편번호1.Text = "우편"
        Me.bt우편번호1.UseVisualStyleBackColor = False
        '
        'bt중복검사
        '
        Me.bt중복검사.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt중복검사.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt중복검사.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt중복검사.ForeColor = System.Drawing.Color.White
        Me.bt중복검사.Location = New System.Drawing.Point(580, 528)
        Me.bt중복검사.Name = "bt중복검사"
        Me.bt중복검사.Size = New System.Drawing.Size(75, 42)
        Me.bt중복검사.TabIndex = 127
        Me.bt중복검사.TabStop = False
        Me.bt중복검사.Text = "중복검사"
        Me.bt중복검사.UseVisualStyleBackColor = False
        '
        'cb성별
        '
        Me.cb성별.BackColor = System.Drawing.Color.White
        Me.cb성별.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb성별.Location = New System.Drawing.Point(771, 128)
        Me.cb성별.Name = "cb성별"
        Me.cb성별.Size = New System.Drawing.Size(42, 20)
        Me.cb성별.TabIndex = 105
        '
        'dt생일
        '
        Me.dt생일.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt생일.Location = New System.Drawing.Point(380, 57)
        Me.dt생일.Name = "dt생일"
        Me.dt생일.Size = New System.Drawing.Size(160, 21)
        Me.dt생일.TabIndex = 96
        '
        'dt결혼
        '
        Me.dt결혼.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt결혼.Location = New System.Drawing.Point(380, 92)
        Me.dt결혼.Name = "dt결혼"
        Me.dt결혼.Size = New System.Drawing.Size(160, 21)
        Me.dt결혼.TabIndex = 99
        '
        'dt등록
        '
        Me.dt등록.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt등록.Location = New System.Drawing.Point(380, 22)
        Me.dt등록.Name = "dt등록"
        Me.dt등록.Size = New System.Drawing.Size(160, 21)
        Me.dt등록.TabIndex = 92
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt취소.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.ForeColor = System.Drawing.Color.White
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(736, 528)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(77, 40)
        Me.bt취소.TabIndex = 129
        Me.bt취소.TabStop = False
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt저장.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.ForeColor = System.Drawing.Color.White
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(658, 528)
        Me.bt저장.Margin = New System.Windows.Forms.Padding(0)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(75, 42)
        Me.bt저장.TabIndex = 128
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(20, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 24)
        Me.Button1.TabIndex = 136
        Me.Button1.Text = "성명"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(20, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 24)
        Me.Button2.TabIndex = 137
        Me.Button2.Text = "관리코드"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(20, 90)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 24)
        Me.Button3.TabIndex = 138
        Me.Button3.Text = "직장"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(20, 125)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 24)
        Me.Button4.TabIndex = 139
        Me.Button4.Text = "부서"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(20, 160)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 24)
        Me.Button5.TabIndex = 140
        Me.Button5.Text = "직책"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Location = New System.Drawing.Point(20, 195)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 24)
        Me.Button6.TabIndex = 141
        Me.Button6.Text = "직위"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Location = New System.Drawing.Point(20, 230)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 24)
        Me.Button7.TabIndex = 142
        Me.Button7.Text = "전화"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button8.Location = New System.Drawing.Point(20, 265)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 24)
        Me.Button8.TabIndex = 143
        Me.Button8.Text = "휴대폰"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button9.Location = New System.Drawing.Point(20, 300)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 24)
        Me.Button9.TabIndex = 144
        Me.Button9.Text = "팩스"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button10.Location = New System.Drawing.Point(20, 335)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 24)
        Me.Button10.TabIndex = 145
        Me.Button10.Text = "이메일"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button11.Location = New System.Drawing.Point(295, 20)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 24)
        Me.Button11.TabIndex = 146
        Me.Button11.Text = "등록일"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button12.Location = New System.Drawing.Point(295, 55)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 24)
        Me.Button12.TabIndex = 147
        Me.Button12.Text = "생일"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button13.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button13.Location = New System.Drawing.Point(295, 90)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(75, 24)
        Me.Button13.TabIndex = 148
        Me.Button13.Text = "결혼일"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button14.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button14.Location = New System.Drawing.Point(295, 125)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 24)
        Me.Button14.TabIndex = 149
        Me.Button14.Text = "배우자생일"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button15.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button15.Location = New System.Drawing.Point(295, 160)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 24)
        Me.Button15.TabIndex = 150
        Me.Button15.Text = "결혼후"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button16.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button16.Location = New System.Drawing.Point(295, 195)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 24)
        Me.Button16.TabIndex = 151
        Me.Button16.Text = "우편번호1"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button17.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button17.Location = New System.Drawing.Point(295, 230)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 24)
        Me.Button17.TabIndex = 152
        Me.Button17.Text = "주소1"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button18.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button18.Location = New System.Drawing.Point(432, 125)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 24)
        Me.Button18.TabIndex = 153
        Me.Button18.Text = "특이사항"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button19.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button19.Location = New System.Drawing.Point(446, 160)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(28, 24)
        Me.Button19.TabIndex = 154
        Me.Button19.Text = "성별"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button20.Location = New System.Drawing.Point(580, 20)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(75, 24)
        Me.Button20.TabIndex = 155
        Me.Button20.Text = "우편번호2"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button21.Location = New System.Drawing.Point(580, 55)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(75, 24)
        Me.Button21.TabIndex = 156
        Me.Button21.Text = "주소2"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button22.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button22.Location = New System.Drawing.Point(580, 90)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(75, 24)
        Me.Button22.TabIndex = 157
        Me.Button22.Text = "비고1"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button23.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button23.Location = New System.Drawing.Point(580, 125)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(75, 24)
        Me.Button23.TabIndex = 158
        Me.Button23.Text = "비고2"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button24.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button24.Location = New System.Drawing.Point(580, 160)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(75, 24)
        Me.Button24.TabIndex = 159
        Me.Button24.Text = "비고3"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button25.Location = New System.Drawing.Point(705, 20)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 24)
        Me.Button25.TabIndex = 160
        Me.Button25.Text = "비고4"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button26.Location = New System.Drawing.Point(705, 125)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(62, 24)
        Me.Button26.TabIndex = 161
        Me.Button26.Text = "자녀수"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button27.Location = New System.Drawing.Point(20, 528)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(56, 40)
        Me.Button27.TabIndex = 162
        Me.Button27.Text = "전화번호"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(340, 407)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 163
        Me.Label2.Text = "비고1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(340, 435)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = "비고2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(340, 463)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 165
        Me.Label4.Text = "비고3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(340, 490)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 166
        Me.Label5.Text = "비고4"
        '
        'cb이메일
        '
        Me.cb이메일.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb이메일.Items.AddRange(New Object() {"@hanmail.net", "@gmail.com", "@naver.com", "@chol.com", "@dreamwiz.com", "@empal.com", "직접입력"})
        Me.cb이메일.Location = New System.Drawing.Point(261, 337)
        Me.cb이메일.MaxDropDownItems = 20
        Me.cb이메일.Name = "cb이메일"
        Me.cb이메일.Size = New System.Drawing.Size(105, 20)
        Me.cb이메일.TabIndex = 167
        '
        'frmMemberGtNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(836, 586)
        Me.Controls.Add(Me.tb메모)
        Me.Controls.Add(Me.cb이메일)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt매입처)
        Me.Controls.Add(Me.bturl입력)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ck확대)
        Me.Controls.Add(Me.bt사진삭제)
        Me.Controls.Add(Me.bt확대)
        Me.Controls.Add(Me.tb위치)
        Me.Controls.Add(Me.tb비고4)
        Me.Controls.Add(Me.tb나이2)
        Me.Controls.Add(Me.tb비고2)
        Me.Controls.Add(Me.tb비고3)
        Me.Controls.Add(Me.tb비고1)
        Me.Controls.Add(Me.tb주소2)
        Me.Controls.Add(Me.tb우편번호2)
        Me.Controls.Add(Me.tb주소1)
        Me.Controls.Add(Me.tb우편번호1)
        Me.Controls.Add(Me.tb자녀나이)
        Me.Controls.Add(Me.tb결혼후)
        Me.Controls.Add(Me.tb생일음력)
        Me.Controls.Add(Me.tb팩스)
        Me.Controls.Add(Me.tb휴대폰)
        Me.Controls.Add(Me.tb전화)
        Me.Controls.Add(Me.tb자녀수)
        Me.Controls.Add(Me.tb가족수)
        Me.Controls.Add(Me.tb나이)
        Me.Controls.Add(Me.tb이메일)
        Me.Controls.Add(Me.tb특이사항)
        Me.Controls.Add(Me.tb직위)
        Me.Controls.Add(Me.tb직책)
        Me.Controls.Add(Me.tb부서)
        Me.Controls.Add(Me.tb직장)
        Me.Controls.Add(Me.tb관리코드)
        Me.Controls.Add(Me.tb성명)
        Me.Controls.Add(Me.bt사진찾기)
        Me.Controls.Add(Me.pb품목사진)
        Me.Controls.Add(Me.bt우편번호2)
        Me.Controls.Add(Me.bt우편번호1)
        Me.Controls.Add(Me.bt중복검사)
        Me.Controls.Add(Me.cb성별)
        Me.Controls.Add(Me.dt생일)
        Me.Controls.Add(Me.dt결혼)
        Me.Controls.Add(Me.dt등록)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMemberGtNew"
        Me.Text = "회원정보"
        CType(Me.pb품목사진, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
