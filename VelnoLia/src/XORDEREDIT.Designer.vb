<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XORDERedit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XORDERedit))
        Me.gb입력 = New System.Windows.Forms.GroupBox
        Me.ck납품예정 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.dt납품예정 = New System.Windows.Forms.DateTimePicker
        Me.ck입고일자 = New System.Windows.Forms.CheckBox
        Me.tb사원 = New System.Windows.Forms.TextBox
        Me.bt사원 = New System.Windows.Forms.Button
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt입고일자 = New System.Windows.Forms.Button
        Me.dt입고일자 = New System.Windows.Forms.DateTimePicker
        Me.tb단가 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tb미입고량 = New System.Windows.Forms.TextBox
        Me.bt미입고량 = New System.Windows.Forms.Button
        Me.tb입고수량 = New System.Windows.Forms.TextBox
        Me.bt입고수량 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb발주수량 = New System.Windows.Forms.TextBox
        Me.bt발주수량 = New System.Windows.Forms.Button
        Me.tb발주번호 = New System.Windows.Forms.TextBox
        Me.bt발주번호 = New System.Windows.Forms.Button
        Me.bt발주일자 = New System.Windows.Forms.Button
        Me.dt발주일자 = New System.Windows.Forms.DateTimePicker
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.gb입력.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb입력
        '
        Me.gb입력.Controls.Add(Me.ck납품예정)
        Me.gb입력.Controls.Add(Me.Button3)
        Me.gb입력.Controls.Add(Me.dt납품예정)
        Me.gb입력.Controls.Add(Me.ck입고일자)
        Me.gb입력.Controls.Add(Me.tb사원)
        Me.gb입력.Controls.Add(Me.bt사원)
        Me.gb입력.Controls.Add(Me.tb비고)
        Me.gb입력.Controls.Add(Me.Button2)
        Me.gb입력.Controls.Add(Me.bt입고일자)
        Me.gb입력.Controls.Add(Me.dt입고일자)
        Me.gb입력.Controls.Add(Me.tb단가)
        Me.gb입력.Controls.Add(Me.Button1)
        Me.gb입력.Controls.Add(Me.tb미입고량)
        Me.gb입력.Controls.Add(Me.bt미입고량)
        Me.gb입력.Controls.Add(Me.tb입고수량)
        Me.gb입력.Controls.Add(Me.bt입고수량)
        Me.gb입력.Controls.Add(Me.Label4)
        Me.gb입력.Controls.Add(Me.Label3)
        Me.gb입력.Controls.Add(Me.tb규격)
        Me.gb입력.Controls.Add(Me.tb품명)
        Me.gb입력.Controls.Add(Me.bt품목선택)
        Me.gb입력.Controls.Add(Me.tb거래처)
        Me.gb입력.Controls.Add(Me.bt거래처)
        Me.gb입력.Controls.Add(Me.tb발주수량)
        Me.gb입력.Controls.Add(Me.bt발주수량)
        Me.gb입력.Controls.Add(Me.tb발주번호)
        Me.gb입력.Controls.Add(Me.bt발주번호)
        Me.gb입력.Controls.Add(Me.bt발주일자)
        Me.gb입력.Controls.Add(Me.dt발주일자)
        Me.gb입력.Location = New System.Drawing.Point(12, 12)
        Me.gb입력.Name = "gb입력"
        Me.gb입력.Size = New System.Drawing.Size(560, 187)
        Me.gb입력.TabIndex = 53
        Me.gb입력.TabStop = False
        Me.gb입력.Text = "발주사항입력"
        '
        'ck납품예정
        '
        Me.ck납품예정.Checked = True
        Me.ck납품예정.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck납품예정.Location = New System.Drawing.Point(288, 127)
        Me.ck납품예정.Name = "ck납품예정"
        Me.ck납품예정.Size = New System.Drawing.Size(16, 24)
        Me.ck납품예정.TabIndex = 96
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(312, 127)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 23)
        Me.Button3.TabIndex = 95
        Me.Button3.Text = "납품예정"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt납품예정
        '
        Me.dt납품예정.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt납품예정.Location = New System.Drawing.Point(384, 127)
        Me.dt납품예정.Name = "dt납품예정"
        Me.dt납품예정.Size = New System.Drawing.Size(160, 21)
        Me.dt납품예정.TabIndex = 94
        '
        'ck입고일자
        '
        Me.ck입고일자.Checked = True
        Me.ck입고일자.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck입고일자.Location = New System.Drawing.Point(288, 152)
        Me.ck입고일자.Name = "ck입고일자"
        Me.ck입고일자.Size = New System.Drawing.Size(16, 24)
        Me.ck입고일자.TabIndex = 93
        '
        'tb사원
        '
        Me.tb사원.Location = New System.Drawing.Point(112, 83)
        Me.tb사원.Name = "tb사원"
        Me.tb사원.Size = New System.Drawing.Size(160, 21)
        Me.tb사원.TabIndex = 91
        '
        'bt사원
        '
        Me.bt사원.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사원.Location = New System.Drawing.Point(16, 83)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(88, 23)
        Me.bt사원.TabIndex = 90
        Me.bt사원.Text = "사원"
        Me.bt사원.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb비고
        '
        Me.tb비고.Location = New System.Drawing.Point(384, 73)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(160, 21)
        Me.tb비고.TabIndex = 89
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(288, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 88
        Me.Button2.Text = "비   고"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt입고일자
        '
        Me.bt입고일자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt입고일자.Location = New System.Drawing.Point(312, 153)
        Me.bt입고일자.Name = "bt입고일자"
        Me.bt입고일자.Size = New System.Drawing.Size(64, 23)
        Me.bt입고일자.TabIndex = 87
        Me.bt입고일자.Text = "입고예정"
        Me.bt입고일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt입고일자
        '
        Me.dt입고일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt입고일자.Location = New System.Drawing.Point(384, 153)
        Me.dt입고일자.Name = "dt입고일자"
        Me.dt입고일자.Size = New System.Drawing.Size(160, 21)
        Me.dt입고일자.TabIndex = 86
        '
        'tb단가
        '
        Me.tb단가.Location = New System.Drawing.Point(472, 46)
        Me.tb단가.Name = "tb단가"
        Me.tb단가.Size = New System.Drawing.Size(80, 21)
        Me.tb단가.TabIndex = 85
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(424, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 23)
        Me.Button1.TabIndex = 84
        Me.Button1.Text = "단가"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb미입고량
        '
        Me.tb미입고량.Location = New System.Drawing.Point(352, 46)
        Me.tb미입고량.Name = "tb미입고량"
        Me.tb미입고량.Size = New System.Drawing.Size(64, 21)
        Me.tb미입고량.TabIndex = 83
        '
        'bt미입고량
        '
        Me.bt미입고량.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt미입고량.Location = New System.Drawing.Point(288, 46)
        Me.bt미입고량.Name = "bt미입고량"
        Me.bt미입고량.Size = New System.Drawing.Size(56, 23)
        Me.bt미입고량.TabIndex = 82
        Me.bt미입고량.Text = "미입고량"
        Me.bt미입고량.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb입고수량
        '
        Me.tb입고수량.Location = New System.Drawing.Point(488, 19)
        Me.tb입고수량.Name = "tb입고수량"
        Me.tb입고수량.Size = New System.Drawing.Size(64, 21)
        Me.tb입고수량.TabIndex = 81
        '
        'bt입고수량
        '
        Me.bt입고수량.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt입고수량.Location = New System.Drawing.Point(424, 19)
        Me.bt입고수량.Name = "bt입고수량"
        Me.bt입고수량.Size = New System.Drawing.Size(56, 23)
        Me.bt입고수량.TabIndex = 80
        Me.bt입고수량.Text = "입고량"
        Me.bt입고수량.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(112, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "규격"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(112, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "품명"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(144, 153)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(128, 21)
        Me.tb규격.TabIndex = 76
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(144, 126)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(128, 21)
        Me.tb품명.TabIndex = 75
        '
        'bt품목선택
        '
        Me.bt품목선택.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목선택.Location = New System.Drawing.Point(16, 126)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(88, 24)
        Me.bt품목선택.TabIndex = 77
        Me.bt품목선택.Text = "품목선택"
        '
        'tb거래처
        '
        Me.tb거래처.Location = New System.Drawing.Point(112, 51)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb거래처.TabIndex = 65
        '
        'bt거래처
        '
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(16, 51)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 23)
        Me.bt거래처.TabIndex = 64
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb발주수량
        '
        Me.tb발주수량.Location = New System.Drawing.Point(352, 19)
        Me.tb발주수량.Name = "tb발주수량"
        Me.tb발주수량.Size = New System.Drawing.Size(64, 21)
        Me.tb발주수량.TabIndex = 63
        '
        'bt발주수량
        '
        Me.bt발주수량.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발주수량.Location = New System.Drawing.Point(288, 19)
        Me.bt발주수량.Name = "bt발주수량"
        Me.bt발주수량.Size = New System.Drawing.Size(56, 23)
        Me.bt발주수량.TabIndex = 62
        Me.bt발주수량.Text = "발주량"
        Me.bt발주수량.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb발주번호
        '
        Me.tb발주번호.Location = New System.Drawing.Point(112, 19)
        Me.tb발주번호.Name = "tb발주번호"
        Me.tb발주번호.Size = New System.Drawing.Size(160, 21)
        Me.tb발주번호.TabIndex = 61
        '
        'bt발주번호
        '
        Me.bt발주번호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발주번호.Location = New System.Drawing.Point(16, 19)
        Me.bt발주번호.Name = "bt발주번호"
        Me.bt발주번호.Size = New System.Drawing.Size(88, 23)
        Me.bt발주번호.TabIndex = 60
        Me.bt발주번호.Text = "발주번호"
        Me.bt발주번호.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt발주일자
        '
        Me.bt발주일자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발주일자.Location = New System.Drawing.Point(288, 100)
        Me.bt발주일자.Name = "bt발주일자"
        Me.bt발주일자.Size = New System.Drawing.Size(88, 23)
        Me.bt발주일자.TabIndex = 53
        Me.bt발주일자.Text = "발주일자"
        Me.bt발주일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt발주일자
        '
        Me.dt발주일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt발주일자.Location = New System.Drawing.Point(384, 100)
        Me.dt발주일자.Name = "dt발주일자"
        Me.dt발주일자.Size = New System.Drawing.Size(160, 21)
        Me.dt발주일자.TabIndex = 52
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(400, 205)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(83, 52)
        Me.bt저장.TabIndex = 72
        Me.bt저장.Text = "   저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(489, 205)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(83, 52)
        Me.bt취소.TabIndex = 73
        Me.bt취소.Text = "   취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'XORDERedit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 264)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.gb입력)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XORDERedit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XORDERedit"
        Me.gb입력.ResumeLayout(False)
        Me.gb입력.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb입력 As System.Windows.Forms.GroupBox
    Friend WithEvents ck납품예정 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents dt납품예정 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck입고일자 As System.Windows.Forms.CheckBox
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt입고일자 As System.Windows.Forms.Button
    Friend WithEvents dt입고일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents tb단가 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb미입고량 As System.Windows.Forms.TextBox
    Friend WithEvents bt미입고량 As System.Windows.Forms.Button
    Friend WithEvents tb입고수량 As System.Windows.Forms.TextBox
    Friend WithEvents bt입고수량 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents tb발주수량 As System.Windows.Forms.TextBox
    Friend WithEvents bt발주수량 As System.Windows.Forms.Button
    Friend WithEvents tb발주번호 As System.Windows.Forms.TextBox
    Friend WithEvents bt발주번호 As System.Windows.Forms.Button
    Friend WithEvents bt발주일자 As System.Windows.Forms.Button
    Friend WithEvents dt발주일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
End Class
