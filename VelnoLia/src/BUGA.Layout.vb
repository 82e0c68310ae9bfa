Partial Public Class BUGA
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BUGA))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.gb출력조건 = New System.Windows.Forms.GroupBox
        Me.lb거래처 = New System.Windows.Forms.Label
        Me.tb인쇄거래처 = New System.Windows.Forms.TextBox
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.rd인쇄거래처 = New System.Windows.Forms.RadioButton
        Me.rd거래처별 = New System.Windows.Forms.RadioButton
        Me.rd전체 = New System.Windows.Forms.RadioButton
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cb전표입력분조건 = New System.Windows.Forms.ComboBox
        Me.rd인보이스 = New System.Windows.Forms.RadioButton
        Me.rd강제발행분 = New System.Windows.Forms.RadioButton
        Me.rd전표입력분 = New System.Windows.Forms.RadioButton
        Me.ck건별처리 = New System.Windows.Forms.CheckBox
        Me.gb거래조건 = New System.Windows.Forms.GroupBox
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.rd동시출력 = New System.Windows.Forms.RadioButton
        Me.gb정렬방법 = New System.Windows.Forms.GroupBox
        Me.rd책번호순 = New System.Windows.Forms.RadioButton
        Me.rd상호순 = New System.Windows.Forms.RadioButton
        Me.rd일자순 = New System.Windows.Forms.RadioButton
        Me.gb전자계산포함조건 = New System.Windows.Forms.GroupBox
        Me.rd전자계산서모두 = New System.Windows.Forms.RadioButton
        Me.rd전자계산서만 = New System.Windows.Forms.RadioButton
        Me.rd외부전자계산서만 = New System.Windows.Forms.RadioButton
        Me.rd종이계산서만 = New System.Windows.Forms.RadioButton
        Me.rd전자계산포함전체 = New System.Windows.Forms.RadioButton
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.gb발행분조건 = New System.Windows.Forms.GroupBox
        Me.rd발행분면세 = New System.Windows.Forms.RadioButton
        Me.rd발행분부가세 = New System.Windows.Forms.RadioButton
        Me.rd발행분전체 = New System.Windows.Forms.RadioButton
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox
        Me.ck전체사업자 = New System.Windows.Forms.CheckBox
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt더미 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.gb출력조건.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gb거래조건.SuspendLayout()
        Me.gb정렬방법.SuspendLayout()
        Me.gb전자계산포함조건.SuspendLayout()
        Me.gb발행분조건.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dt1)
        Me.GroupBox2.Controls.Add(Me.dt2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 48)
        Me.GroupBox2.TabIndex = 87
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "발행 및 입력일"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(168, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Location = New System.Drawing.Point(8, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(160, 21)
        Me.dt1.TabIndex = 38
        '
        'dt2
        '
        Me.dt2.Location = New System.Drawing.Point(192, 16)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(160, 21)
        Me.dt2.TabIndex = 39
        '
        'gb출력조건
        '
        Me.gb출력조건.Controls.Add(Me.lb거래처)
        Me.gb출력조건.Controls.Add(Me.tb인쇄거래처)
        Me.gb출력조건.Controls.Add(Me.tb거래처)
        Me.gb출력조건.Controls.Add(Me.rd인쇄거래처)
        Me.gb출력조건.Controls.Add(Me.rd거래처별)
        Me.gb출력조건.Controls.Add(Me.rd전체)
        Me.gb출력조건.Controls.Add(Me.bt거래처)
        Me.gb출력조건.Location = New System.Drawing.Point(160, 178)
        Me.gb출력조건.Name = "gb출력조건"
        Me.gb출력조건.Size = New System.Drawing.Size(232, 96)
        Me.gb출력조건.TabIndex = 90
        Me.gb출력조건.TabStop = False
        Me.gb출력조건.Text = "출력조건"
        '
        'lb거래처
        '
        Me.lb거래처.Location = New System.Drawing.Point(152, 17)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(64, 23)
        Me.lb거래처.TabIndex = 5
        Me.lb거래처.Text = "비고"
        Me.lb거래처.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb인쇄거래처
        '
        Me.tb인쇄거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb인쇄거래처.Location = New System.Drawing.Point(128, 64)
        Me.tb인쇄거래처.Name = "tb인쇄거래처"
        Me.tb인쇄거래처.Size = New System.Drawing.Size(88, 21)
        Me.tb인쇄거래처.TabIndex = 4
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(128, 40)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(88, 21)
        Me.tb거래처.TabIndex = 3
        '
        'rd인쇄거래처
        '
        Me.rd인쇄거래처.Location = New System.Drawing.Point(8, 64)
        Me.rd인쇄거래처.Name = "rd인쇄거래처"
        Me.rd인쇄거래처.Size = New System.Drawing.Size(104, 24)
        Me.rd인쇄거래처.TabIndex = 2
        Me.rd인쇄거래처.Text = "인쇄거래처순"
        '
        'rd거래처별
        '
        Me.rd거래처별.Location = New System.Drawing.Point(8, 40)
        Me.rd거래처별.Name = "rd거래처별"
        Me.rd거래처별.Size = New System.Drawing.Size(72, 24)
        Me.rd거래처별.TabIndex = 1
        Me.rd거래처별.Text = "거래처별"
        '
        'rd전체
        '
        Me.rd전체.Checked = True
        Me.rd전체.Location = New System.Drawing.Point(8, 16)
        Me.rd전체.Name = "rd전체"
        Me.rd전체.Size = New System.Drawing.Size(72, 24)
        Me.rd전체.TabIndex = 0
        Me.rd전체.TabStop = True
        Me.rd전체.Text = "전 체"
        '
        'bt거래처
        '
        Me.bt거래처.BackColor = System.Drawing.Color.Transparent
        Me.bt거래처.Location = New System.Drawing.Point(80, 40)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(40, 24)
        Me.bt거래처.TabIndex = 93
        Me.bt거래처.Text = "선택"
        Me.bt거래처.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb전표입력분조건)
        Me.GroupBox3.Controls.Add(Me.rd인보이스)
        Me.GroupBox3.Controls.Add(Me.rd강제발행분)
        Me.GroupBox3.Controls.Add(Me.rd전표입력분)
        Me.GroupBox3.Controls.Add(Me.ck건별처리)
        Me.GroupBox3.Location = New System.Drawing.Point(160, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(208, 96)
        Me.GroupBox3.TabIndex = 91
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "건별보기조건"
        '
        'cb전표입력분조건
        '
        Me.cb전표입력분조건.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb전표입력분조건.Location = New System.Drawing.Point(97, 66)
        Me.cb전표입력분조건.MaxDropDownItems = 20
        Me.cb전표입력분조건.Name = "cb전표입력분조건"
        Me.cb전표입력분조건.Size = New System.Drawing.Size(103, 20)
        Me.cb전표입력분조건.TabIndex = 129
        '
        'rd인보이스
        '
        Me.rd인보이스.Location = New System.Drawing.Point(8, 40)
        Me.rd인보이스.Name = "rd인보이스"
        Me.rd인보이스.Size = New System.Drawing.Size(184, 24)
        Me.rd인보이스.TabIndex = 5
        Me.rd인보이스.Text = "인보이스 및 전자계산서 전송분"
        '
        'rd강제발행분
        '
        Me.rd강제발행분.Location = New System.Drawing.Point(8, 16)
        Me.rd강제발행분.Name = "rd강제발행분"
        Me.rd강제발행분.Size = New System.Drawing.Size(104, 24)
        Me.rd강제발행분.TabIndex = 4
        Me.rd강제발행분.Text = "강제발행분"
        '
        'rd전표입력분
        '
        Me.rd전표입력분.Location = New System.Drawing.Point(8, 64)
        Me.rd전표입력분.Name = "rd전표입력분"
        Me.rd전표입력분.Size = New System.Drawing.Size(104, 24)
        Me.rd전표입력분.TabIndex = 3
        Me.rd전표입력분.Text = "전표입력분 조건"
        '
        'ck건별처리
        '
        Me.ck건별처리.BackColor = System.Drawing.Color.Transparent
        Me.ck건별처리.Location = New System.Drawing.Point(120, 17)
        Me.ck건별처리.Name = "ck건별처리"
        Me.ck건별처리.Size = New System.Drawing.Size(80, 24)
        Me.ck건별처리.TabIndex = 94
        Me.ck건별처리.Text = "건별처리"
        Me.ck건별처리.UseVisualStyleBackColor = False
        '
        'gb거래조건
        '
        Me.gb거래조건.Controls.Add(Me.rd매입)
        Me.gb거래조건.Controls.Add(Me.rd매출)
        Me.gb거래조건.Controls.Add(Me.rd동시출력)
        Me.gb거래조건.Location = New System.Drawing.Point(8, 70)
        Me.gb거래조건.Name = "gb거래조건"
        Me.gb거래조건.Size = New System.Drawing.Size(144, 96)
        Me.gb거래조건.TabIndex = 92
        Me.gb거래조건.TabStop = False
        Me.gb거래조건.Text = "거래조건"
        '
        'rd매입
        '
        Me.rd매입.Location = New System.Drawing.Point(8, 64)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(120, 24)
        Me.rd매입.TabIndex = 5
        Me.rd매입.Text = "매입보기-포도넷"
        '
        'rd매출
        '
        Me.rd매출.Location = New System.Drawing.Point(8, 40)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(104, 24)
        Me.rd매출.TabIndex = 4
        Me.rd매출.Text = "매출보기"
        '
        'rd동시출력
        '
        Me.rd동시출력.Checked = True
        Me.rd동시출력.Location = New System.Drawing.Point(8, 16)
        Me.rd동시출력.Name = "rd동시출력"
        Me.rd동시출력.Size = New System.Drawing.Size(128, 24)
        Me.rd동시출력.TabIndex = 3
        Me.rd동시출력.TabStop = True
        Me.rd동시출력.Text = "매입/매출 동시출력"
        '
        'gb정렬방법
        '
        Me.gb정렬방법.Controls.Add(Me.rd책번호순)
        Me.gb정렬방법.Controls.Add(Me.rd상호순)
        Me.gb정렬방법.Controls.Add(Me.rd일자순)
        Me.gb정렬방법.Location = New System.Drawing.Point(8, 178)
        Me.gb정렬방법.Name = "gb정렬방법"
        Me.gb정렬방법.Size = New System.Drawing.Size(144, 96)
        Me.gb정렬방법.TabIndex = 91
        Me.gb정렬방법.TabStop = False
        Me.gb정렬방법.Text = "정렬방법"
        '
        'rd책번호순
        '
        Me.rd책번호순.Location = New System.Drawing.Point(8, 64)
        Me.rd책번호순.Name = "rd책번호순"
        Me.rd책번호순.Size = New System.Drawing.Size(128, 24)
        Me.rd책번호순.TabIndex = 2
        Me.rd책번호순.Text = "책번호순정렬"
        '
        'rd상호순
        '
        Me.rd상호순.Location = New System.Drawing.Point(8, 40)
        Me.rd상호순.Name = "rd상호순"
        Me.rd상호순.Size = New System.Drawing.Size(104, 24)
        Me.rd상호순.TabIndex = 1
        Me.rd상호순.Text = "상호순정렬"
        '
        'rd일자순
        '
        Me.rd일자순.Checked = True
        Me.rd일자순.Location = New System.Drawing.Point(8, 16)
        Me.rd일자순.Name = "rd일자순"
        Me.rd일자순.Size = New System.Drawing.Size(104, 24)
        Me.rd일자순.TabIndex = 0
        Me.rd일자순.TabStop = True
        Me.rd일자순.Text = "일자순정렬"
        '
        'gb전자계산포함조건
        '
        Me.gb전자계산포함조건.Controls.Add(Me.rd전자계산서모두)
        Me.gb전자계산포함조건.Controls.Add(Me.rd전자계산서만)
        Me.gb전자계산포함조건.Controls.Add(Me.rd외부전자계산서만)
        Me.gb전자계산포함조건.Controls.Add(Me.rd종이계산서만)
        Me.gb전자계산포함조건.Controls.Add(Me.rd전자계산포함전체)
        Me.gb전자계산포함조건.Location = New System.Drawing.Point(400, 154)
        Me.gb전자계산포함조건.Name = "gb전자계산포함조건"
        Me.gb전자계산포함조건.Size = New System.Drawing.Size(145, 120)
        Me.gb전자계산포함조건.TabIndex = 93
        Me.gb전자계산포함조건.TabStop = False
        Me.gb전자계산포함조건.Text = "전자계산서조건"
        '
        'rd전자계산서모두
        '
        Me.rd전자계산서모두.Location = New System.Drawing.Point(8, 94)
        Me.rd전자계산서모두.Name = "rd전자계산서모두"
        Me.rd전자계산서모두.Size = New System.Drawing.Size(128, 24)
        Me.rd전자계산서모두.TabIndex = 10
        Me.rd전자계산서모두.Text = "전자 및 종이 계산서"
        '
        'rd전자계산서만
        '
        Me.rd전자계산서만.Location = New System.Drawing.Point(8, 55)
        Me.rd전자계산서만.Name = "rd전자계산서만"
        Me.rd전자계산서만.Size = New System.Drawing.Size(96, 24)
        Me.rd전자계산서만.TabIndex = 9
        Me.rd전자계산서만.Text = "전자계산서만"
        '
        'rd외부전자계산서만
        '
        Me.rd외부전자계산서만.Location = New System.Drawing.Point(8, 75)
        Me.rd외부전자계산서만.Name = "rd외부전자계산서만"
        Me.rd외부전자계산서만.Size = New System.Drawing.Size(128, 24)
        Me.rd외부전자계산서만.TabIndex = 8
        Me.rd외부전자계산서만.Text = "외부전자계산서만"
        '
        'rd종이계산서만
        '
        Me.rd종이계산서만.Location = New System.Drawing.Point(8, 36)
        Me.rd종이계산서만.Name = "rd종이계산서만"
        Me.rd종이계산서만.Size = New System.Drawing.Size(108, 24)
        Me.rd종이계산서만.TabIndex = 7
        Me.rd종이계산서만.Text = "종이계산서만"
        '
        'rd전자계산포함전체
        '
        Me.rd전자계산포함전체.Checked = True
        Me.rd전자계산포함전체.Location = New System.Drawing.Point(8, 16)
        Me.rd전자계산포함전체.Name = "rd전자계산포함전체"
        Me.rd전자계산포함전체.Size = New System.Drawing.Size(96, 24)
        Me.rd전자계산포함전체.TabIndex = 6
        Me.rd전자계산포함전체.TabStop = True
        Me.rd전자계산포함전체.Text = "전자계산서포함"
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(568, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "취 소(C)"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(568, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "미리보기(P)"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'gb발행분조건
        '
        Me.gb발행분조건.Controls.Add(Me.rd발행분면세)
        Me.gb발행분조건.Controls.Add(Me.rd발행분부가세)
        Me.gb발행분조건.Controls.Add(Me.rd발행분전체)
        Me.gb발행분조건.Location = New System.Drawing.Point(400, 16)
        Me.gb발행분조건.Name = "gb발행분조건"
        Me.gb발행분조건.Size = New System.Drawing.Size(88, 96)
        Me.gb발행분조건.TabIndex = 94
        Me.gb발행분조건.TabStop = False
        Me.gb발행분조건.Text = "발행분조건"
        '
        'rd발행분면세
        '
        Me.rd발행분면세.Location = New System.Drawing.Point(8, 64)
        Me.rd발행분면세.Name = "rd발행분면세"
        Me.rd발행분면세.Size = New System.Drawing.Size(64, 24)
        Me.rd발행분면세.TabIndex = 8
        Me.rd발행분면세.Text = "면세"
        '
        'rd발행분부가세
        '
        Me.rd발행분부가세.Location = New System.Drawing.Point(8, 40)
        Me.rd발행분부가세.Name = "rd발행분부가세"
        Me.rd발행분부가세.Size = New System.Drawing.Size(64, 24)
        Me.rd발행분부가세.TabIndex = 7
        Me.rd발행분부가세.Text = "부가세"
        '
        'rd발행분전체
        '
        Me.rd발행분전체.Checked = True
        Me.rd발행분전체.Location = New System.Drawing.Point(8, 16)
        Me.rd발행분전체.Name = "rd발행분전체"
        Me.rd발행분전체.Size = New System.Drawing.Size(64, 24)
        Me.rd발행분전체.TabIndex = 6
        Me.rd발행분전체.TabStop = True
        Me.rd발행분전체.Text = "전체"
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(488, 120)
        Me.cb복수공급자선택.MaxDropDownItems = 20
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(200, 20)
        Me.cb복수공급자선택.TabIndex = 113
        '
        'ck전체사업자
        '
        Me.ck전체사업자.BackColor = System.Drawing.Color.Transparent
        Me.ck전체사업자.Location = New System.Drawing.Point(400, 120)
        Me.ck전체사업자.Name = "ck전체사업자"
        Me.ck전체사업자.Size = New System.Drawing.Size(84, 20)
        Me.ck전체사업자.TabIndex = 114
        Me.ck전체사업자.Text = "전체사업자"
        Me.ck전체사업자.UseVisualStyleBackColor = False
        '
        'bt양식변경
        '
        Me.bt양식변경.BackColor = System.Drawing.Color.Transparent
        Me.bt양식변경.Location = New System.Drawing.Point(568, 226)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(120, 48)
        Me.bt양식변경.TabIndex = 128
        Me.bt양식변경.Text = "양식변경(P)"
        Me.bt양식변경.UseVisualStyleBackColor = False
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(603, 170)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(75, 23)
        Me.bt더미.TabIndex = 129
        Me.bt더미.Text = "버튼"
        Me.bt더미.UseVisualStyleBackColor = True
        Me.bt더미.Visible = False
        '
        'BUGA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 288)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.ck전체사업자)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gb출력조건)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.gb거래조건)
        Me.Controls.Add(Me.gb정렬방법)
        Me.Controls.Add(Me.gb전자계산포함조건)
        Me.Controls.Add(Me.gb발행분조건)
        Me.Controls.Add(Me.bt양식변경)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "BUGA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "계산서 매입매출장"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gb출력조건.ResumeLayout(False)
        Me.gb출력조건.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.gb거래조건.ResumeLayout(False)
        Me.gb정렬방법.ResumeLayout(False)
        Me.gb전자계산포함조건.ResumeLayout(False)
        Me.gb발행분조건.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
