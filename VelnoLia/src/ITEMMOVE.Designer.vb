<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITEMMOVE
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEMMOVE))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt실행 = New System.Windows.Forms.Button
        Me.gb새코드지정 = New System.Windows.Forms.GroupBox
        Me.lbNewInfo = New System.Windows.Forms.Label
        Me.lbNewItemGyu = New System.Windows.Forms.Label
        Me.lbNewItemName = New System.Windows.Forms.Label
        Me.ckFixCode = New System.Windows.Forms.CheckBox
        Me.lbNewCode = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdProtectItem = New System.Windows.Forms.RadioButton
        Me.rdAllDelete = New System.Windows.Forms.RadioButton
        Me.rdProtectJunpo = New System.Windows.Forms.RadioButton
        Me.lstMove = New System.Windows.Forms.ListView
        Me.btOut = New System.Windows.Forms.Button
        Me.btIn = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.lstItem = New System.Windows.Forms.ListView
        Me.lstPart = New System.Windows.Forms.ListView
        Me.Label5 = New System.Windows.Forms.Label
        Me.ckItemAll = New System.Windows.Forms.CheckBox
        Me.ckMoveAll = New System.Windows.Forms.CheckBox
        Me.bt특수코드복구 = New System.Windows.Forms.Button
        Me.bt품목제외 = New System.Windows.Forms.Button
        Me.ck제외품목보기 = New System.Windows.Forms.CheckBox
        Me.bt품목제외해제 = New System.Windows.Forms.Button
        Me.bt이후거래없는품목검색 = New System.Windows.Forms.Button
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.ck파트리스트체크 = New System.Windows.Forms.CheckBox
        Me.bt공란품목검색 = New System.Windows.Forms.Button
        Me.bt제외품목검색 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.ck재고없는품목and = New System.Windows.Forms.CheckBox
        Me.gb새코드지정.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(454, 468)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 30)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "담당자 : 홍길동"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(559, 247)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "----->"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(557, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "<-----"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(715, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 12)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "이동 점검 대상중 표도서명"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(419, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(128, 22)
        Me.TextBox1.TabIndex = 40
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(819, 486)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 48)
        Me.bt취소.TabIndex = 51
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt실행
        '
        Me.bt실행.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt실행.BackColor = System.Drawing.Color.Transparent
        Me.bt실행.ForeColor = System.Drawing.Color.Red
        Me.bt실행.Location = New System.Drawing.Point(819, 430)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(96, 48)
        Me.bt실행.TabIndex = 50
        Me.bt실행.Text = "실행"
        Me.bt실행.UseVisualStyleBackColor = False
        '
        'gb새코드지정
        '
        Me.gb새코드지정.Controls.Add(Me.lbNewInfo)
        Me.gb새코드지정.Controls.Add(Me.lbNewItemGyu)
        Me.gb새코드지정.Controls.Add(Me.lbNewItemName)
        Me.gb새코드지정.Controls.Add(Me.ckFixCode)
        Me.gb새코드지정.Controls.Add(Me.lbNewCode)
        Me.gb새코드지정.Location = New System.Drawing.Point(235, 415)
        Me.gb새코드지정.Name = "gb새코드지정"
        Me.gb새코드지정.Size = New System.Drawing.Size(216, 120)
        Me.gb새코드지정.TabIndex = 49
        Me.gb새코드지정.TabStop = False
        Me.gb새코드지정.Text = "새코드지정"
        '
        'lbNewInfo
        '
        Me.lbNewInfo.ForeColor = System.Drawing.Color.Blue
        Me.lbNewInfo.Location = New System.Drawing.Point(3, 79)
        Me.lbNewInfo.Name = "lbNewInfo"
        Me.lbNewInfo.Size = New System.Drawing.Size(192, 32)
        Me.lbNewInfo.TabIndex = 9
        Me.lbNewInfo.Text = "비고"
        Me.lbNewInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbNewItemGyu
        '
        Me.lbNewItemGyu.AutoSize = True
        Me.lbNewItemGyu.ForeColor = System.Drawing.Color.Red
        Me.lbNewItemGyu.Location = New System.Drawing.Point(3, 63)
        Me.lbNewItemGyu.Name = "lbNewItemGyu"
        Me.lbNewItemGyu.Size = New System.Drawing.Size(42, 12)
        Me.lbNewItemGyu.TabIndex = 7
        Me.lbNewItemGyu.Text = "도서명"
        '
        'lbNewItemName
        '
        Me.lbNewItemName.AutoSize = True
        Me.lbNewItemName.ForeColor = System.Drawing.Color.Red
        Me.lbNewItemName.Location = New System.Drawing.Point(3, 39)
        Me.lbNewItemName.Name = "lbNewItemName"
        Me.lbNewItemName.Size = New System.Drawing.Size(42, 12)
        Me.lbNewItemName.TabIndex = 6
        Me.lbNewItemName.Text = "도서명"
        Me.lbNewItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ckFixCode
        '
        Me.ckFixCode.AutoSize = True
        Me.ckFixCode.Location = New System.Drawing.Point(88, 15)
        Me.ckFixCode.Name = "ckFixCode"
        Me.ckFixCode.Size = New System.Drawing.Size(122, 16)
        Me.ckFixCode.TabIndex = 5
        Me.ckFixCode.Text = "새코드 지정 고정"
        '
        'lbNewCode
        '
        Me.lbNewCode.AutoSize = True
        Me.lbNewCode.ForeColor = System.Drawing.Color.Red
        Me.lbNewCode.Location = New System.Drawing.Point(3, 15)
        Me.lbNewCode.Name = "lbNewCode"
        Me.lbNewCode.Size = New System.Drawing.Size(17, 12)
        Me.lbNewCode.TabIndex = 2
        Me.lbNewCode.Text = "코드"
        Me.lbNewCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdProtectItem)
        Me.GroupBox1.Controls.Add(Me.rdAllDelete)
        Me.GroupBox1.Controls.Add(Me.rdProtectJunpo)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 415)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 120)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "패킷처리"
        '
        'rdProtectItem
        '
        Me.rdProtectItem.Location = New System.Drawing.Point(11, 79)
        Me.rdProtectItem.Name = "rdProtectItem"
        Me.rdProtectItem.Size = New System.Drawing.Size(152, 24)
        Me.rdProtectItem.TabIndex = 2
        Me.rdProtectItem.Text = "거래 전부 삭제 해제"
        '
        'rdAllDelete
        '
        Me.rdAllDelete.Location = New System.Drawing.Point(11, 49)
        Me.rdAllDelete.Name = "rdAllDelete"
        Me.rdAllDelete.Size = New System.Drawing.Size(152, 24)
        Me.rdAllDelete.TabIndex = 1
        Me.rdAllDelete.Text = "거래 전부 삭제"
        '
        'rdProtectJunpo
        '
        Me.rdProtectJunpo.Location = New System.Drawing.Point(11, 15)
        Me.rdProtectJunpo.Name = "rdProtectJunpo"
        Me.rdProtectJunpo.Size = New System.Drawing.Size(200, 32)
        Me.rdProtectJunpo.TabIndex = 0
        Me.rdProtectJunpo.Text = "국도서 코드 통합 ( 전표 리스트 )"
        '
        'lstMove
        '
        Me.lstMove.Location = New System.Drawing.Point(603, 31)
        Me.lstMove.Name = "lstMove"
        Me.lstMove.Size = New System.Drawing.Size(312, 390)
        Me.lstMove.TabIndex = 47
        Me.lstMove.UseCompatibleStateImageBehavior = False
        '
        'btOut
        '
        Me.btOut.BackColor = System.Drawing.Color.Transparent
        Me.btOut.Location = New System.Drawing.Point(555, 271)
        Me.btOut.Name = "btOut"
        Me.btOut.Size = New System.Drawing.Size(40, 56)
        Me.btOut.TabIndex = 46
        Me.btOut.Text = "<-"
        Me.btOut.UseVisualStyleBackColor = False
        '
        'btIn
        '
        Me.btIn.BackColor = System.Drawing.Color.Transparent
        Me.btIn.Location = New System.Drawing.Point(553, 58)
        Me.btIn.Name = "btIn"
        Me.btIn.Size = New System.Drawing.Size(40, 56)
        Me.btIn.TabIndex = 44
        Me.btIn.Text = "->"
        Me.btIn.UseVisualStyleBackColor = False
        '
        'btSearch
        '
        Me.btSearch.BackColor = System.Drawing.Color.Transparent
        Me.btSearch.Location = New System.Drawing.Point(331, 7)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.Size = New System.Drawing.Size(80, 23)
        Me.btSearch.TabIndex = 41
        Me.btSearch.Text = "표도서 검색"
        Me.btSearch.UseVisualStyleBackColor = False
        '
        'lstItem
        '
        Me.lstItem.Location = New System.Drawing.Point(235, 31)
        Me.lstItem.Name = "lstItem"
        Me.lstItem.Size = New System.Drawing.Size(312, 296)
        Me.lstItem.TabIndex = 39
        Me.lstItem.UseCompatibleStateImageBehavior = False
        '
        'lstPart
        '
        Me.lstPart.Location = New System.Drawing.Point(3, 31)
        Me.lstPart.Name = "lstPart"
        Me.lstPart.Size = New System.Drawing.Size(224, 376)
        Me.lstPart.TabIndex = 53
        Me.lstPart.UseCompatibleStateImageBehavior = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 12)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "선택 출판사 소속 표도서 리스트"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ckItemAll
        '
        Me.ckItemAll.Location = New System.Drawing.Point(235, 7)
        Me.ckItemAll.Name = "ckItemAll"
        Me.ckItemAll.Size = New System.Drawing.Size(80, 24)
        Me.ckItemAll.TabIndex = 55
        Me.ckItemAll.Text = "전체선택"
        '
        'ckMoveAll
        '
        Me.ckMoveAll.Location = New System.Drawing.Point(603, 7)
        Me.ckMoveAll.Name = "ckMoveAll"
        Me.ckMoveAll.Size = New System.Drawing.Size(80, 24)
        Me.ckMoveAll.TabIndex = 56
        Me.ckMoveAll.Text = "전체선택"
        '
        'bt특수코드복구
        '
        Me.bt특수코드복구.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt특수코드복구.BackColor = System.Drawing.Color.Transparent
        Me.bt특수코드복구.Location = New System.Drawing.Point(603, 486)
        Me.bt특수코드복구.Name = "bt특수코드복구"
        Me.bt특수코드복구.Size = New System.Drawing.Size(96, 48)
        Me.bt특수코드복구.TabIndex = 57
        Me.bt특수코드복구.Text = "특수코드 복구"
        Me.bt특수코드복구.UseVisualStyleBackColor = False
        '
        'bt품목제외
        '
        Me.bt품목제외.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목제외.BackColor = System.Drawing.Color.Transparent
        Me.bt품목제외.Location = New System.Drawing.Point(603, 430)
        Me.bt품목제외.Name = "bt품목제외"
        Me.bt품목제외.Size = New System.Drawing.Size(96, 48)
        Me.bt품목제외.TabIndex = 58
        Me.bt품목제외.Text = "품목제외"
        Me.bt품목제외.UseVisualStyleBackColor = False
        '
        'ck제외품목보기
        '
        Me.ck제외품목보기.Checked = True
        Me.ck제외품목보기.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck제외품목보기.Location = New System.Drawing.Point(460, 519)
        Me.ck제외품목보기.Name = "ck제외품목보기"
        Me.ck제외품목보기.Size = New System.Drawing.Size(104, 16)
        Me.ck제외품목보기.TabIndex = 59
        Me.ck제외품목보기.Text = "제외품목 보기"
        '
        'bt품목제외해제
        '
        Me.bt품목제외해제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt품목제외해제.BackColor = System.Drawing.Color.Transparent
        Me.bt품목제외해제.Location = New System.Drawing.Point(712, 430)
        Me.bt품목제외해제.Name = "bt품목제외해제"
        Me.bt품목제외해제.Size = New System.Drawing.Size(96, 48)
        Me.bt품목제외해제.TabIndex = 60
        Me.bt품목제외해제.Text = "품목제외 해제"
        Me.bt품목제외해제.UseVisualStyleBackColor = False
        '
        'bt이후거래없는품목검색
        '
        Me.bt이후거래없는품목검색.BackColor = System.Drawing.Color.Transparent
        Me.bt이후거래없는품목검색.Image = CType(resources.GetObject("bt이후거래없는품목검색.Image"), System.Drawing.Image)
        Me.bt이후거래없는품목검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt이후거래없는품목검색.Location = New System.Drawing.Point(339, 336)
        Me.bt이후거래없는품목검색.Name = "bt이후거래없는품목검색"
        Me.bt이후거래없는품목검색.Size = New System.Drawing.Size(114, 40)
        Me.bt이후거래없는품목검색.TabIndex = 79
        Me.bt이후거래없는품목검색.Text = "기준일 이후 거래 없음"
        Me.bt이후거래없는품목검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt이후거래없는품목검색.UseVisualStyleBackColor = False
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt1.Location = New System.Drawing.Point(237, 340)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(96, 21)
        Me.dt1.TabIndex = 78
        '
        'bt상세설명
        '
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(712, 486)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(96, 48)
        Me.bt상세설명.TabIndex = 154
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "상세설명"
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'ck파트리스트체크
        '
        Me.ck파트리스트체크.Checked = True
        Me.ck파트리스트체크.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck파트리스트체크.Location = New System.Drawing.Point(460, 502)
        Me.ck파트리스트체크.Name = "ck파트리스트체크"
        Me.ck파트리스트체크.Size = New System.Drawing.Size(120, 16)
        Me.ck파트리스트체크.TabIndex = 155
        Me.ck파트리스트체크.Text = "파트리스트 체크"
        '
        'bt공란품목검색
        '
        Me.bt공란품목검색.BackColor = System.Drawing.Color.Transparent
        Me.bt공란품목검색.Location = New System.Drawing.Point(459, 336)
        Me.bt공란품목검색.Name = "bt공란품목검색"
        Me.bt공란품목검색.Size = New System.Drawing.Size(88, 40)
        Me.bt공란품목검색.TabIndex = 156
        Me.bt공란품목검색.Text = "공란 품목검색"
        Me.bt공란품목검색.UseVisualStyleBackColor = False
        '
        'bt제외품목검색
        '
        Me.bt제외품목검색.BackColor = System.Drawing.Color.Transparent
        Me.bt제외품목검색.Location = New System.Drawing.Point(459, 378)
        Me.bt제외품목검색.Name = "bt제외품목검색"
        Me.bt제외품목검색.Size = New System.Drawing.Size(88, 40)
        Me.bt제외품목검색.TabIndex = 157
        Me.bt제외품목검색.Text = "제외 품목검색"
        Me.bt제외품목검색.UseVisualStyleBackColor = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ck재고없는품목and
        '
        Me.ck재고없는품목and.AutoSize = True
        Me.ck재고없는품목and.Location = New System.Drawing.Point(337, 382)
        Me.ck재고없는품목and.Name = "ck재고없는품목and"
        Me.ck재고없는품목and.Size = New System.Drawing.Size(121, 16)
        Me.ck재고없는품목and.TabIndex = 158
        Me.ck재고없는품목and.Text = "재고 없는 품목 AND"
        '
        'ITEMMOVE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(918, 540)
        Me.Controls.Add(Me.bt제외품목검색)
        Me.Controls.Add(Me.ck재고없는품목and)
        Me.Controls.Add(Me.bt공란품목검색)
        Me.Controls.Add(Me.ck파트리스트체크)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.bt이후거래없는품목검색)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.bt품목제외해제)
        Me.Controls.Add(Me.ck제외품목보기)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.bt품목제외)
        Me.Controls.Add(Me.bt특수코드복구)
        Me.Controls.Add(Me.ckMoveAll)
        Me.Controls.Add(Me.ckItemAll)
        Me.Controls.Add(Me.lstPart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt실행)
        Me.Controls.Add(Me.gb새코드지정)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstMove)
        Me.Controls.Add(Me.btOut)
        Me.Controls.Add(Me.btIn)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.lstItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ITEMMOVE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "표도서 출판사 변경 및 통합"
        Me.gb새코드지정.ResumeLayout(False)
        Me.gb새코드지정.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lbNewCode As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdAllDelete As System.Windows.Forms.RadioButton
    Friend WithEvents rdProtectJunpo As System.Windows.Forms.RadioButton
    Friend WithEvents lstMove As System.Windows.Forms.ListView
    Friend WithEvents btOut As System.Windows.Forms.Button
    Friend WithEvents btIn As System.Windows.Forms.Button
    Friend WithEvents btSearch As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lstItem As System.Windows.Forms.ListView
    Friend WithEvents lstPart As System.Windows.Forms.ListView
    Friend WithEvents rdProtectItem As System.Windows.Forms.RadioButton
    Friend WithEvents ckFixCode As System.Windows.Forms.CheckBox
    Friend WithEvents lbNewItemName As System.Windows.Forms.Label
    Friend WithEvents lbNewItemGyu As System.Windows.Forms.Label
    Friend WithEvents ckItemAll As System.Windows.Forms.CheckBox
    Friend WithEvents ckMoveAll As System.Windows.Forms.CheckBox
    Friend WithEvents lbNewInfo As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents gb새코드지정 As System.Windows.Forms.GroupBox
    Friend WithEvents bt특수코드복구 As System.Windows.Forms.Button
    Friend WithEvents bt품목제외 As System.Windows.Forms.Button
    Friend WithEvents ck제외품목보기 As System.Windows.Forms.CheckBox
    Friend WithEvents bt품목제외해제 As System.Windows.Forms.Button
    Friend WithEvents bt이후거래없는품목검색 As System.Windows.Forms.Button
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
    Friend WithEvents bt공란품목검색 As System.Windows.Forms.Button
    Friend WithEvents bt제외품목검색 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents ck재고없는품목and As System.Windows.Forms.CheckBox
    Friend WithEvents ck파트리스트체크 As System.Windows.Forms.CheckBox
End Class
