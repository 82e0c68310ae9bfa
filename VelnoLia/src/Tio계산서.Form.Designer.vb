<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tio계산서
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rd공란 As System.Windows.Forms.RadioButton
    Friend WithEvents rd영수 As System.Windows.Forms.RadioButton
    Friend WithEvents rd청구 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tb책번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb호 As System.Windows.Forms.TextBox
    Friend WithEvents tb일련번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents rd외발행 As System.Windows.Forms.RadioButton
    Friend WithEvents rd세부내역 As System.Windows.Forms.RadioButton
    Friend WithEvents tb품명지정 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents gb출력방법 As System.Windows.Forms.GroupBox
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ck계좌번호하단인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck매입계산서인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents rd영세율 As System.Windows.Forms.RadioButton
    Friend WithEvents rd자동 As System.Windows.Forms.RadioButton
    Friend WithEvents rd나눔 As System.Windows.Forms.RadioButton
    Friend WithEvents gb처리방법 As System.Windows.Forms.GroupBox
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt전자계산서 As System.Windows.Forms.Button
    Friend WithEvents bt미리보기 As System.Windows.Forms.Button
    Friend WithEvents ck도장인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck공급자란인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents bt여백환경 As System.Windows.Forms.Button
    Friend WithEvents cb수정사유 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb부서담당호출 As System.Windows.Forms.ComboBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt수정사유등록 As System.Windows.Forms.Button
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt수정계산서 As System.Windows.Forms.Button
    Friend WithEvents lb작성일자및비고 As System.Windows.Forms.Label
    Friend WithEvents ck현장명인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents tbVAT인쇄상호 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ck사원메일 As System.Windows.Forms.CheckBox
    Friend WithEvents ck대표비고2연동 As System.Windows.Forms.CheckBox
    Friend WithEvents ck계좌번호인쇄비고 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lb재발행 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(18280) Then Exit Sub
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tio계산서))
        Me.gb출력방법 = New System.Windows.Forms.GroupBox()
        Me.rd세부내역 = New System.Windows.Forms.RadioButton()
        Me.rd외발행 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rd공란 = New System.Windows.Forms.RadioButton()
        Me.rd청구 = New System.Windows.Forms.RadioButton()
        Me.rd영수 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb책번호 = New System.Windows.Forms.TextBox()
        Me.tb호 = New System.Windows.Forms.TextBox()
        Me.tb일련번호 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt인쇄 = New System.Windows.Forms.Button()
        Me.tb품명지정 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.tb비고 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ck계좌번호하단인쇄 = New System.Windows.Forms.CheckBox()
        Me.ck매입계산서인쇄 = New System.Windows.Forms.CheckBox()
        Me.gb처리방법 = New System.Windows.Forms.GroupBox()
        Me.rd영세율 = New System.Windows.Forms.RadioButton()
        Me.rd자동 = New System.Windows.Forms.RadioButton()
        Me.rd나눔 = New System.Windows.Forms.RadioButton()
        Me.bt도움말 = New System.Windows.Forms.Button()
        Me.bt전자계산서 = New System.Windows.Forms.Button()
        Me.lb재발행 = New System.Windows.Forms.Label()
        Me.bt미리보기 = New System.Windows.Forms.Button()
        Me.ck도장인쇄 = New System.Windows.Forms.CheckBox()
        Me.ck공급자란인쇄 = New System.Windows.Forms.CheckBox()
        Me.bt여백환경 = New System.Windows.Forms.Button()
        Me.cb수정사유 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb부서담당호출 = New System.Windows.Forms.ComboBox()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.bt수정사유등록 = New System.Windows.Forms.Button()
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt수정계산서 = New System.Windows.Forms.Button()
        Me.lb작성일자및비고 = New System.Windows.Forms.Label()
        Me.ck현장명인쇄 = New System.Windows.Forms.CheckBox()
        Me.tbVAT인쇄상호 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ck사원메일 = New System.Windows.Forms.CheckBox()
        Me.ck대표비고2연동 = New System.Windows.Forms.CheckBox()
        Me.ck계좌번호인쇄비고 = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gb출력방법.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb처리방법.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb출력방법
        '
        Me.gb출력방법.Controls.Add(Me.rd세부내역)
        Me.gb출력방법.Controls.Add(Me.rd외발행)
        Me.gb출력방법.Location = New System.Drawing.Point(8, 12)
        Me.gb출력방법.Name = "gb출력방법"
        Me.gb출력방법.Size = New System.Drawing.Size(216, 43)
        Me.gb출력방법.TabIndex = 0
        Me.gb출력방법.TabStop = False
        Me.gb출력방법.Text = "계산서의 처리방법"
        '
        'rd세부내역
        '
        Me.rd세부내역.Location = New System.Drawing.Point(104, 14)
        Me.rd세부내역.Name = "rd세부내역"
        Me.rd세부내역.Size = New System.Drawing.Size(104, 24)
        Me.rd세부내역.TabIndex = 0
        Me.rd세부내역.Text = "세부 내역별"
        '
        'rd외발행
        '
        Me.rd외발행.Location = New System.Drawing.Point(16, 14)
        Me.rd외발행.Name = "rd외발행"
        Me.rd외발행.Size = New System.Drawing.Size(80, 24)
        Me.rd외발행.TabIndex = 1
        Me.rd외발행.Text = "외발행"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd공란)
        Me.GroupBox2.Controls.Add(Me.rd청구)
        Me.GroupBox2.Controls.Add(Me.rd영수)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(216, 48)
        Me.GroupBox2.TabIndex = 81
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "계산서 처리구분"
        '
        'rd공란
        '
        Me.rd공란.Location = New System.Drawing.Point(144, 16)
        Me.rd공란.Name = "rd공란"
        Me.rd공란.Size = New System.Drawing.Size(48, 24)
        Me.rd공란.TabIndex = 80
        Me.rd공란.Text = "공란"
        '
        'rd청구
        '
        Me.rd청구.Checked = True
        Me.rd청구.Location = New System.Drawing.Point(16, 16)
        Me.rd청구.Name = "rd청구"
        Me.rd청구.Size = New System.Drawing.Size(48, 24)
        Me.rd청구.TabIndex = 79
        Me.rd청구.TabStop = True
        Me.rd청구.Text = "청구"
        '
        'rd영수
        '
        Me.rd영수.Location = New System.Drawing.Point(80, 16)
        Me.rd영수.Name = "rd영수"
        Me.rd영수.Size = New System.Drawing.Size(48, 24)
        Me.rd영수.TabIndex = 78
        Me.rd영수.Text = "영수"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 258)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.TabIndex = 82
        Me.Button1.Text = "번호등록)책호"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb책번호
        '
        Me.tb책번호.Location = New System.Drawing.Point(104, 258)
        Me.tb책번호.Name = "tb책번호"
        Me.tb책번호.Size = New System.Drawing.Size(56, 21)
        Me.tb책번호.TabIndex = 83
        '
        'tb호
        '
        Me.tb호.Location = New System.Drawing.Point(168, 258)
        Me.tb호.Name = "tb호"
        Me.tb호.Size = New System.Drawing.Size(56, 21)
        Me.tb호.TabIndex = 84
        '
        'tb일련번호
        '
        Me.tb일련번호.Location = New System.Drawing.Point(104, 290)
        Me.tb일련번호.Name = "tb일련번호"
        Me.tb일련번호.Size = New System.Drawing.Size(56, 21)
        Me.tb일련번호.TabIndex = 86
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(8, 290)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.TabIndex = 85
        Me.Button2.Text = "번호등록)일련"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(240, 184)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(121, 43)
        Me.bt취소.TabIndex = 87
        Me.bt취소.Text = "취  소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Location = New System.Drawing.Point(240, 12)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(121, 43)
        Me.bt인쇄.TabIndex = 88
        Me.bt인쇄.Text = "계산서 인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'tb품명지정
        '
        Me.tb품명지정.Location = New System.Drawing.Point(104, 226)
        Me.tb품명지정.Name = "tb품명지정"
        Me.tb품명지정.Size = New System.Drawing.Size(120, 21)
        Me.tb품명지정.TabIndex = 90
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 226)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 23)
        Me.Button3.TabIndex = 89
        Me.Button3.Text = "품명 변경지정"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb비고
        '
        Me.tb비고.Location = New System.Drawing.Point(104, 322)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(120, 21)
        Me.tb비고.TabIndex = 92
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 322)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 23)
        Me.Button4.TabIndex = 91
        Me.Button4.Text = "비고 변경지정"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck계좌번호하단인쇄
        '
        Me.ck계좌번호하단인쇄.AutoSize = True
        Me.ck계좌번호하단인쇄.Location = New System.Drawing.Point(240, 322)
        Me.ck계좌번호하단인쇄.Name = "ck계좌번호하단인쇄"
        Me.ck계좌번호하단인쇄.Size = New System.Drawing.Size(130, 16)
        Me.ck계좌번호하단인쇄.TabIndex = 93
        Me.ck계좌번호하단인쇄.Text = "계좌번호 하단인쇄"
        Me.ToolTip1.SetToolTip(Me.ck계좌번호하단인쇄, "계산서 하단에 계좌번호 고정인쇄됩니다")
        '
        'ck매입계산서인쇄
        '
        Me.ck매입계산서인쇄.AutoSize = True
        Me.ck매입계산서인쇄.Location = New System.Drawing.Point(240, 303)
        Me.ck매입계산서인쇄.Name = "ck매입계산서인쇄"
        Me.ck매입계산서인쇄.Size = New System.Drawing.Size(108, 16)
        Me.ck매입계산서인쇄.TabIndex = 94
        Me.ck매입계산서인쇄.Text = "임시계산서인쇄"
        '
        'gb처리방법
        '
        Me.gb처리방법.Controls.Add(Me.rd영세율)
        Me.gb처리방법.Controls.Add(Me.rd자동)
        Me.gb처리방법.Controls.Add(Me.rd나눔)
        Me.gb처리방법.Location = New System.Drawing.Point(8, 136)
        Me.gb처리방법.Name = "gb처리방법"
        Me.gb처리방법.Size = New System.Drawing.Size(216, 44)
        Me.gb처리방법.TabIndex = 82
        Me.gb처리방법.TabStop = False
        Me.gb처리방법.Text = "세액산출방법"
        '
        'rd영세율
        '
        Me.rd영세율.Location = New System.Drawing.Point(144, 15)
        Me.rd영세율.Name = "rd영세율"
        Me.rd영세율.Size = New System.Drawing.Size(64, 24)
        Me.rd영세율.TabIndex = 80
        Me.rd영세율.Text = "영세율"
        '
        'rd자동
        '
        Me.rd자동.Checked = True
        Me.rd자동.Location = New System.Drawing.Point(16, 15)
        Me.rd자동.Name = "rd자동"
        Me.rd자동.Size = New System.Drawing.Size(48, 24)
        Me.rd자동.TabIndex = 79
        Me.rd자동.TabStop = True
        Me.rd자동.Text = "자동"
        '
        'rd나눔
        '
        Me.rd나눔.Location = New System.Drawing.Point(80, 11)
        Me.rd나눔.Name = "rd나눔"
        Me.rd나눔.Size = New System.Drawing.Size(48, 32)
        Me.rd나눔.TabIndex = 78
        Me.rd나눔.Text = "나눔"
        '
        'bt도움말
        '
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(166, 288)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(58, 26)
        Me.bt도움말.TabIndex = 159
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "도움말"
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'bt전자계산서
        '
        Me.bt전자계산서.BackColor = System.Drawing.Color.Transparent
        Me.bt전자계산서.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt전자계산서.ForeColor = System.Drawing.Color.Blue
        Me.bt전자계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt전자계산서.Location = New System.Drawing.Point(240, 55)
        Me.bt전자계산서.Name = "bt전자계산서"
        Me.bt전자계산서.Size = New System.Drawing.Size(121, 43)
        Me.bt전자계산서.TabIndex = 160
        Me.bt전자계산서.Text = "전자계산서발행"
        Me.bt전자계산서.UseVisualStyleBackColor = False
        '
        'lb재발행
        '
        Me.lb재발행.AutoSize = True
        Me.lb재발행.Font = New System.Drawing.Font("굴림체", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb재발행.ForeColor = System.Drawing.Color.Red
        Me.lb재발행.Location = New System.Drawing.Point(265, 234)
        Me.lb재발행.Name = "lb재발행"
        Me.lb재발행.Size = New System.Drawing.Size(69, 19)
        Me.lb재발행.TabIndex = 161
        Me.lb재발행.Text = "재발행"
        '
        'bt미리보기
        '
        Me.bt미리보기.BackColor = System.Drawing.Color.Transparent
        Me.bt미리보기.Location = New System.Drawing.Point(240, 98)
        Me.bt미리보기.Name = "bt미리보기"
        Me.bt미리보기.Size = New System.Drawing.Size(121, 43)
        Me.bt미리보기.TabIndex = 162
        Me.bt미리보기.Text = "인쇄 미리보기"
        Me.bt미리보기.UseVisualStyleBackColor = False
        '
        'ck도장인쇄
        '
        Me.ck도장인쇄.Location = New System.Drawing.Point(232, 183)
        Me.ck도장인쇄.Name = "ck도장인쇄"
        Me.ck도장인쇄.Size = New System.Drawing.Size(112, 24)
        Me.ck도장인쇄.TabIndex = 163
        Me.ck도장인쇄.Text = "도장인쇄 없음"
        Me.ck도장인쇄.Visible = False
        '
        'ck공급자란인쇄
        '
        Me.ck공급자란인쇄.Location = New System.Drawing.Point(232, 160)
        Me.ck공급자란인쇄.Name = "ck공급자란인쇄"
        Me.ck공급자란인쇄.Size = New System.Drawing.Size(112, 24)
        Me.ck공급자란인쇄.TabIndex = 164
        Me.ck공급자란인쇄.Text = "공급자란 인쇄"
        Me.ck공급자란인쇄.Visible = False
        '
        'bt여백환경
        '
        Me.bt여백환경.Location = New System.Drawing.Point(240, 141)
        Me.bt여백환경.Name = "bt여백환경"
        Me.bt여백환경.Size = New System.Drawing.Size(121, 43)
        Me.bt여백환경.TabIndex = 171
        Me.bt여백환경.Text = "여백환경설정"
        Me.bt여백환경.UseVisualStyleBackColor = True
        '
        'cb수정사유
        '
        Me.cb수정사유.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb수정사유.Location = New System.Drawing.Point(232, 240)
        Me.cb수정사유.Name = "cb수정사유"
        Me.cb수정사유.Size = New System.Drawing.Size(112, 20)
        Me.cb수정사유.TabIndex = 172
        Me.cb수정사유.Visible = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 482)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 31)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "발행사유 처리일자"
        '
        'cb부서담당호출
        '
        Me.cb부서담당호출.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부서담당호출.Location = New System.Drawing.Point(8, 429)
        Me.cb부서담당호출.MaxDropDownItems = 100
        Me.cb부서담당호출.Name = "cb부서담당호출"
        Me.cb부서담당호출.Size = New System.Drawing.Size(353, 20)
        Me.cb부서담당호출.TabIndex = 174
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.CustomFormat = "????년????월????일"
        Me.dt1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt1.Location = New System.Drawing.Point(196, 482)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(91, 21)
        Me.dt1.TabIndex = 175
        '
        'bt수정사유등록
        '
        Me.bt수정사유등록.BackColor = System.Drawing.Color.Transparent
        Me.bt수정사유등록.Location = New System.Drawing.Point(292, 479)
        Me.bt수정사유등록.Name = "bt수정사유등록"
        Me.bt수정사유등록.Size = New System.Drawing.Size(52, 24)
        Me.bt수정사유등록.TabIndex = 176
        Me.bt수정사유등록.Text = "등록"
        Me.bt수정사유등록.UseVisualStyleBackColor = False
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(105, 403)
        Me.cb복수공급자선택.MaxDropDownItems = 100
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(256, 20)
        Me.cb복수공급자선택.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 408)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 17)
        Me.Label2.TabIndex = 179
        Me.Label2.Text = "복수공급자"
        '
        'bt수정계산서
        '
        Me.bt수정계산서.BackColor = System.Drawing.Color.Transparent
        Me.bt수정계산서.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt수정계산서.ForeColor = System.Drawing.Color.Blue
        Me.bt수정계산서.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정계산서.Location = New System.Drawing.Point(240, 266)
        Me.bt수정계산서.Name = "bt수정계산서"
        Me.bt수정계산서.Size = New System.Drawing.Size(121, 31)
        Me.bt수정계산서.TabIndex = 180
        Me.bt수정계산서.Text = "수정계산서발행"
        Me.bt수정계산서.UseVisualStyleBackColor = False
        '
        'lb작성일자및비고
        '
        Me.lb작성일자및비고.ForeColor = System.Drawing.Color.Blue
        Me.lb작성일자및비고.Location = New System.Drawing.Point(6, 453)
        Me.lb작성일자및비고.Name = "lb작성일자및비고"
        Me.lb작성일자및비고.Size = New System.Drawing.Size(337, 13)
        Me.lb작성일자및비고.TabIndex = 181
        Me.lb작성일자및비고.Text = "작성일자 및 비고"
        '
        'ck현장명인쇄
        '
        Me.ck현장명인쇄.AutoSize = True
        Me.ck현장명인쇄.Location = New System.Drawing.Point(240, 360)
        Me.ck현장명인쇄.Name = "ck현장명인쇄"
        Me.ck현장명인쇄.Size = New System.Drawing.Size(106, 16)
        Me.ck현장명인쇄.TabIndex = 182
        Me.ck현장명인쇄.Text = "대표자 비고2"
        '
        'tbVAT인쇄상호
        '
        Me.tbVAT인쇄상호.Location = New System.Drawing.Point(104, 194)
        Me.tbVAT인쇄상호.Name = "tbVAT인쇄상호"
        Me.tbVAT인쇄상호.ReadOnly = True
        Me.tbVAT인쇄상호.Size = New System.Drawing.Size(120, 21)
        Me.tbVAT인쇄상호.TabIndex = 184
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(8, 194)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 23)
        Me.Button5.TabIndex = 183
        Me.Button5.Text = "VAT인쇄 상호"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck사원메일
        '
        Me.ck사원메일.AutoSize = True
        Me.ck사원메일.Location = New System.Drawing.Point(240, 379)
        Me.ck사원메일.Name = "ck사원메일"
        Me.ck사원메일.Size = New System.Drawing.Size(106, 16)
        Me.ck사원메일.TabIndex = 185
        Me.ck사원메일.Text = "메일전송 추가"
        '
        'ck대표비고2연동
        '
        Me.ck대표비고2연동.AutoSize = True
        Me.ck대표비고2연동.Location = New System.Drawing.Point(104, 379)
        Me.ck대표비고2연동.Name = "ck대표비고2연동"
        Me.ck대표비고2연동.Size = New System.Drawing.Size(102, 16)
        Me.ck대표비고2연동.TabIndex = 186
        Me.ck대표비고2연동.Text = "대표자 연동"
        '
        'ck계좌번호인쇄비고
        '
        Me.ck계좌번호인쇄비고.AutoSize = True
        Me.ck계좌번호인쇄비고.Location = New System.Drawing.Point(240, 341)
        Me.ck계좌번호인쇄비고.Name = "ck계좌번호인쇄비고"
        Me.ck계좌번호인쇄비고.Size = New System.Drawing.Size(130, 16)
        Me.ck계좌번호인쇄비고.TabIndex = 187
        Me.ck계좌번호인쇄비고.Text = "계좌번호 인쇄비고"
        Me.ToolTip1.SetToolTip(Me.ck계좌번호인쇄비고, "계산서 비고 맨앞에 계좌번호 자동 추가인쇄됩니다")
        '
        'Tio계산서
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(373, 471)
        Me.Controls.Add(Me.ck계좌번호인쇄비고)
        Me.Controls.Add(Me.ck대표비고2연동)
        Me.Controls.Add(Me.ck사원메일)
        Me.Controls.Add(Me.tbVAT인쇄상호)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ck현장명인쇄)
        Me.Controls.Add(Me.lb작성일자및비고)
        Me.Controls.Add(Me.bt수정계산서)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt수정사유등록)
        Me.Controls.Add(Me.dt1)
        Me.Controls.Add(Me.cb부서담당호출)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt여백환경)
        Me.Controls.Add(Me.bt미리보기)
        Me.Controls.Add(Me.lb재발행)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.tb품명지정)
        Me.Controls.Add(Me.tb일련번호)
        Me.Controls.Add(Me.tb호)
        Me.Controls.Add(Me.tb책번호)
        Me.Controls.Add(Me.bt전자계산서)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.ck매입계산서인쇄)
        Me.Controls.Add(Me.ck계좌번호하단인쇄)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.gb출력방법)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb처리방법)
        Me.Controls.Add(Me.ck공급자란인쇄)
        Me.Controls.Add(Me.ck도장인쇄)
        Me.Controls.Add(Me.cb수정사유)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Tio계산서"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "계산서 처리"
        Me.gb출력방법.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gb처리방법.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
