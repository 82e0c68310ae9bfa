Option Strict Off
Option Explicit On

Partial Class GongJiCFG
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents btDB As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents cbDB As System.Windows.Forms.ComboBox
    Friend WithEvents cb특수업종 As System.Windows.Forms.ComboBox
    Friend WithEvents cb지점처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb제조처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb사원처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb지점고정 As System.Windows.Forms.ComboBox
    Friend WithEvents cb회계처리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb구버전 As System.Windows.Forms.ComboBox
    Friend WithEvents cb발주관리 As System.Windows.Forms.ComboBox
    Friend WithEvents cb사용제품 As System.Windows.Forms.ComboBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents cb간이이익산출 As System.Windows.Forms.ComboBox
    Friend WithEvents cb재고금액평가 As System.Windows.Forms.ComboBox
    Friend WithEvents lb버전 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btDB = New System.Windows.Forms.Button
        Me.cbDB = New System.Windows.Forms.ComboBox
        Me.cb특수업종 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.cb지점처리 = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.cb제조처리 = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.cb사원처리 = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.cb지점고정 = New System.Windows.Forms.ComboBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.cb회계처리 = New System.Windows.Forms.ComboBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.cb구버전 = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.cb발주관리 = New System.Windows.Forms.ComboBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.cb사용제품 = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.cb간이이익산출 = New System.Windows.Forms.ComboBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.cb재고금액평가 = New System.Windows.Forms.ComboBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.lb버전 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btDB
        '
        Me.btDB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btDB.Location = New System.Drawing.Point(8, 40)
        Me.btDB.Name = "btDB"
        Me.btDB.Size = New System.Drawing.Size(96, 24)
        Me.btDB.TabIndex = 0
        Me.btDB.Text = "DB번호"
        '
        'cbDB
        '
        Me.cbDB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDB.Location = New System.Drawing.Point(112, 40)
        Me.cbDB.Name = "cbDB"
        Me.cbDB.Size = New System.Drawing.Size(160, 20)
        Me.cbDB.TabIndex = 1
        '
        'cb특수업종
        '
        Me.cb특수업종.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb특수업종.Location = New System.Drawing.Point(112, 72)
        Me.cb특수업종.Name = "cb특수업종"
        Me.cb특수업종.Size = New System.Drawing.Size(160, 20)
        Me.cb특수업종.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(8, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "특수업종"
        '
        'cb지점처리
        '
        Me.cb지점처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점처리.Location = New System.Drawing.Point(112, 104)
        Me.cb지점처리.Name = "cb지점처리"
        Me.cb지점처리.Size = New System.Drawing.Size(160, 20)
        Me.cb지점처리.TabIndex = 5
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(8, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "지점처리"
        '
        'cb제조처리
        '
        Me.cb제조처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb제조처리.Location = New System.Drawing.Point(112, 136)
        Me.cb제조처리.Name = "cb제조처리"
        Me.cb제조처리.Size = New System.Drawing.Size(160, 20)
        Me.cb제조처리.TabIndex = 7
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(8, 136)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(96, 24)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "제조처리"
        '
        'cb사원처리
        '
        Me.cb사원처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사원처리.Location = New System.Drawing.Point(112, 168)
        Me.cb사원처리.Name = "cb사원처리"
        Me.cb사원처리.Size = New System.Drawing.Size(160, 20)
        Me.cb사원처리.TabIndex = 9
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(8, 168)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 24)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "사원처리"
        '
        'cb지점고정
        '
        Me.cb지점고정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점고정.Location = New System.Drawing.Point(112, 200)
        Me.cb지점고정.Name = "cb지점고정"
        Me.cb지점고정.Size = New System.Drawing.Size(160, 20)
        Me.cb지점고정.TabIndex = 11
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(8, 200)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(96, 24)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "지점고정"
        '
        'cb회계처리
        '
        Me.cb회계처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb회계처리.Location = New System.Drawing.Point(112, 232)
        Me.cb회계처리.Name = "cb회계처리"
        Me.cb회계처리.Size = New System.Drawing.Size(160, 20)
        Me.cb회계처리.TabIndex = 13
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(8, 232)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 24)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "회계처리"
        '
        'cb구버전
        '
        Me.cb구버전.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb구버전.Location = New System.Drawing.Point(112, 264)
        Me.cb구버전.Name = "cb구버전"
        Me.cb구버전.Size = New System.Drawing.Size(160, 20)
        Me.cb구버전.TabIndex = 15
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(8, 264)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(96, 24)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "구버전"
        '
        'cb발주관리
        '
        Me.cb발주관리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb발주관리.Location = New System.Drawing.Point(112, 296)
        Me.cb발주관리.Name = "cb발주관리"
        Me.cb발주관리.Size = New System.Drawing.Size(160, 20)
        Me.cb발주관리.TabIndex = 17
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(8, 296)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(96, 24)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "발주관리"
        '
        'cb사용제품
        '
        Me.cb사용제품.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사용제품.Location = New System.Drawing.Point(112, 328)
        Me.cb사용제품.Name = "cb사용제품"
        Me.cb사용제품.Size = New System.Drawing.Size(160, 20)
        Me.cb사용제품.TabIndex = 19
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(8, 328)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(96, 24)
        Me.Button10.TabIndex = 18
        Me.Button10.Text = "사용제품"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "버전번호 :"
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.Location = New System.Drawing.Point(472, 304)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(104, 48)
        Me.bt확인.TabIndex = 92
        Me.bt확인.Text = "확  인"
        '
        'cb간이이익산출
        '
        Me.cb간이이익산출.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb간이이익산출.Location = New System.Drawing.Point(392, 72)
        Me.cb간이이익산출.Name = "cb간이이익산출"
        Me.cb간이이익산출.Size = New System.Drawing.Size(160, 20)
        Me.cb간이이익산출.TabIndex = 96
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(288, 72)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(96, 24)
        Me.Button11.TabIndex = 95
        Me.Button11.Text = "간이이익산출"
        '
        'cb재고금액평가
        '
        Me.cb재고금액평가.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고금액평가.Location = New System.Drawing.Point(392, 40)
        Me.cb재고금액평가.Name = "cb재고금액평가"
        Me.cb재고금액평가.Size = New System.Drawing.Size(160, 20)
        Me.cb재고금액평가.TabIndex = 94
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(288, 40)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(96, 24)
        Me.Button12.TabIndex = 93
        Me.Button12.Text = "재고금액평가"
        '
        'lb버전
        '
        Me.lb버전.AutoSize = True
        Me.lb버전.Location = New System.Drawing.Point(112, 14)
        Me.lb버전.Name = "lb버전"
        Me.lb버전.Size = New System.Drawing.Size(40, 17)
        Me.lb버전.TabIndex = 20
        Me.lb버전.Text = "버전 :"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(288, 304)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 48)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "프로그램 시작시 해당 조건을 가변창에 띄웁니다."
        '
        'GongJiCFG
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb간이이익산출)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.cb재고금액평가)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lb버전)
        Me.Controls.Add(Me.cb사용제품)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.cb발주관리)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.cb구버전)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.cb회계처리)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.cb지점고정)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.cb사원처리)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.cb제조처리)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.cb지점처리)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.cb특수업종)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cbDB)
        Me.Controls.Add(Me.btDB)
        Me.Name = "GongJiCFG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "공지 설정 조건"
        Me.ResumeLayout(False)

    End Sub

End Class
