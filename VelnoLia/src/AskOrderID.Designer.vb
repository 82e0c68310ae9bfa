<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AskOrderID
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.tb주문아이디 = New System.Windows.Forms.TextBox()
        Me.tb주문암호 = New System.Windows.Forms.TextBox()
        Me.bt대표거래처 = New System.Windows.Forms.Button()
        Me.tb대표거래처 = New System.Windows.Forms.TextBox()
        Me.lb거래처 = New System.Windows.Forms.Label()
        Me.bt재고ON = New System.Windows.Forms.Button()
        Me.cb재고ON = New System.Windows.Forms.ComboBox()
        Me.gb전용계좌정보 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb예금주 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.tb은행명 = New System.Windows.Forms.TextBox()
        Me.tb계좌번호 = New System.Windows.Forms.TextBox()
        Me.tb전표번호범위끝 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.tb전표번호범위시작 = New System.Windows.Forms.TextBox()
        Me.bt단가처리법 = New System.Windows.Forms.Button()
        Me.cb단가처리법 = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.tb공지사항_비고2 = New System.Windows.Forms.TextBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.cb온라인주문_대대분류 = New System.Windows.Forms.ComboBox()
        Me.gb전용계좌정보.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(225, 330)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 2
        Me.bt확인.Text = ""
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(313, 330)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = ""
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(5, 47)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(96, 23)
        Me.Button10.TabIndex = 142
        Me.Button10.Text = ""
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Location = New System.Drawing.Point(5, 12)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(96, 23)
        Me.Button16.TabIndex = 141
        Me.Button16.Text = ""
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb주문아이디
        '
        Me.tb주문아이디.Location = New System.Drawing.Point(107, 13)
        Me.tb주문아이디.Name = "tb주문아이디"
        Me.tb주문아이디.Size = New System.Drawing.Size(160, 21)
        Me.tb주문아이디.TabIndex = 0
        '
        'tb주문암호
        '
        Me.tb주문암호.Location = New System.Drawing.Point(107, 49)
        Me.tb주문암호.Name = "tb주문암호"
        Me.tb주문암호.Size = New System.Drawing.Size(160, 21)
        Me.tb주문암호.TabIndex = 1
        '
        'bt대표거래처
        '
        Me.bt대표거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt대표거래처.Location = New System.Drawing.Point(5, 85)
        Me.bt대표거래처.Name = "bt대표거래처"
        Me.bt대표거래처.Size = New System.Drawing.Size(96, 23)
        Me.bt대표거래처.TabIndex = 144
        Me.bt대표거래처.Text = ""
        Me.bt대표거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb대표거래처
        '
        Me.tb대표거래처.Location = New System.Drawing.Point(107, 87)
        Me.tb대표거래처.Name = "tb대표거래처"
        Me.tb대표거래처.Size = New System.Drawing.Size(160, 21)
        Me.tb대표거래처.TabIndex = 143
        '
        'lb거래처
        '
        Me.lb거래처.AutoSize = True
        Me.lb거래처.Location = New System.Drawing.Point(107, 114)
        Me.lb거래처.Name = "lb거래처"
        Me.lb거래처.Size = New System.Drawing.Size(11, 12)
        Me.lb거래처.TabIndex = 145
        Me.lb거래처.Text = ""
        Me.lb거래처.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt재고ON
        '
        Me.bt재고ON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt재고ON.Location = New System.Drawing.Point(5, 139)
        Me.bt재고ON.Name = "bt재고ON"
        Me.bt재고ON.Size = New System.Drawing.Size(96, 23)
        Me.bt재고ON.TabIndex = 146
        Me.bt재고ON.Text = ""
        Me.bt재고ON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb재고ON
        '
        Me.cb재고ON.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb재고ON.FormattingEnabled = True
        Me.cb재고ON.Items.AddRange(New Object() {"", ""})
        Me.cb재고ON.Location = New System.Drawing.Point(107, 141)
        Me.cb재고ON.Name = "cb재고ON"
        Me.cb재고ON.Size = New System.Drawing.Size(93, 20)
        Me.cb재고ON.TabIndex = 147
        '
        'gb전용계좌정보
        '
        Me.gb전용계좌정보.Controls.Add(Me.Button1)
        Me.gb전용계좌정보.Controls.Add(Me.tb예금주)
        Me.gb전용계좌정보.Controls.Add(Me.Button2)
        Me.gb전용계좌정보.Controls.Add(Me.Button3)
        Me.gb전용계좌정보.Controls.Add(Me.tb은행명)
        Me.gb전용계좌정보.Controls.Add(Me.tb계좌번호)
        Me.gb전용계좌정보.Location = New System.Drawing.Point(13, 178)
        Me.gb전용계좌정보.Name = "gb전용계좌정보"
        Me.gb전용계좌정보.Size = New System.Drawing.Size(253, 130)
        Me.gb전용계좌정보.TabIndex = 148
        Me.gb전용계좌정보.TabStop = False
        Me.gb전용계좌정보.Text = ""
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(9, 93)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 23)
        Me.Button1.TabIndex = 150
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb예금주
        '
        Me.tb예금주.Location = New System.Drawing.Point(79, 95)
        Me.tb예금주.Name = "tb예금주"
        Me.tb예금주.Size = New System.Drawing.Size(168, 21)
        Me.tb예금주.TabIndex = 149
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(9, 55)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 23)
        Me.Button2.TabIndex = 148
        Me.Button2.Text = ""
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(9, 20)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 23)
        Me.Button3.TabIndex = 147
        Me.Button3.Text = ""
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb은행명
        '
        Me.tb은행명.Location = New System.Drawing.Point(79, 21)
        Me.tb은행명.Name = "tb은행명"
        Me.tb은행명.Size = New System.Drawing.Size(168, 21)
        Me.tb은행명.TabIndex = 145
        '
        'tb계좌번호
        '
        Me.tb계좌번호.Location = New System.Drawing.Point(79, 57)
        Me.tb계좌번호.Name = "tb계좌번호"
        Me.tb계좌번호.Size = New System.Drawing.Size(168, 21)
        Me.tb계좌번호.TabIndex = 146
        '
        'tb전표번호범위끝
        '
        Me.tb전표번호범위끝.Location = New System.Drawing.Point(490, 15)
        Me.tb전표번호범위끝.Name = "tb전표번호범위끝"
        Me.tb전표번호범위끝.Size = New System.Drawing.Size(76, 21)
        Me.tb전표번호범위끝.TabIndex = 198
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(475, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 12)
        Me.Label1.TabIndex = 200
        Me.Label1.Text = ""
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Location = New System.Drawing.Point(294, 13)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(96, 23)
        Me.Button20.TabIndex = 199
        Me.Button20.Text = ""
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb전표번호범위시작
        '
        Me.tb전표번호범위시작.Location = New System.Drawing.Point(396, 15)
        Me.tb전표번호범위시작.Name = "tb전표번호범위시작"
        Me.tb전표번호범위시작.Size = New System.Drawing.Size(76, 21)
        Me.tb전표번호범위시작.TabIndex = 197
        '
        'bt단가처리법
        '
        Me.bt단가처리법.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt단가처리법.Location = New System.Drawing.Point(294, 49)
        Me.bt단가처리법.Name = "bt단가처리법"
        Me.bt단가처리법.Size = New System.Drawing.Size(76, 23)
        Me.bt단가처리법.TabIndex = 202
        Me.bt단가처리법.Text = ""
        Me.bt단가처리법.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb단가처리법
        '
        Me.cb단가처리법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb단가처리법.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb단가처리법.Location = New System.Drawing.Point(378, 50)
        Me.cb단가처리법.Name = "cb단가처리법"
        Me.cb단가처리법.Size = New System.Drawing.Size(148, 20)
        Me.cb단가처리법.TabIndex = 201
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(294, 87)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(76, 23)
        Me.Button4.TabIndex = 116
        Me.Button4.Text = ""
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb공지사항_비고2
        '
        Me.tb공지사항_비고2.Location = New System.Drawing.Point(294, 116)
        Me.tb공지사항_비고2.Multiline = True
        Me.tb공지사항_비고2.Name = "tb공지사항_비고2"
        Me.tb공지사항_비고2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb공지사항_비고2.Size = New System.Drawing.Size(272, 109)
        Me.tb공지사항_비고2.TabIndex = 10
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button18.Location = New System.Drawing.Point(294, 235)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(96, 23)
        Me.Button18.TabIndex = 204
        Me.Button18.Text = ""
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cb온라인주문_대대분류
        '
        Me.cb온라인주문_대대분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb온라인주문_대대분류.Location = New System.Drawing.Point(396, 237)
        Me.cb온라인주문_대대분류.MaxDropDownItems = 20
        Me.cb온라인주문_대대분류.Name = "cb온라인주문_대대분류"
        Me.cb온라인주문_대대분류.Size = New System.Drawing.Size(168, 20)
        Me.cb온라인주문_대대분류.TabIndex = 203
        '
        'AskOrderID
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(584, 382)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.cb온라인주문_대대분류)
        Me.Controls.Add(Me.bt단가처리법)
        Me.Controls.Add(Me.cb단가처리법)
        Me.Controls.Add(Me.tb전표번호범위끝)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.tb전표번호범위시작)
        Me.Controls.Add(Me.gb전용계좌정보)
        Me.Controls.Add(Me.cb재고ON)
        Me.Controls.Add(Me.bt재고ON)
        Me.Controls.Add(Me.lb거래처)
        Me.Controls.Add(Me.bt대표거래처)
        Me.Controls.Add(Me.tb대표거래처)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.tb주문아이디)
        Me.Controls.Add(Me.tb주문암호)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.tb공지사항_비고2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AskOrderID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.gb전용계좌정보.ResumeLayout(False)
        Me.gb전용계좌정보.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents tb주문아이디 As System.Windows.Forms.TextBox
    Friend WithEvents tb주문암호 As System.Windows.Forms.TextBox
    Friend WithEvents bt대표거래처 As System.Windows.Forms.Button
    Friend WithEvents tb대표거래처 As System.Windows.Forms.TextBox
    Friend WithEvents lb거래처 As System.Windows.Forms.Label
    Friend WithEvents bt재고ON As System.Windows.Forms.Button
    Friend WithEvents cb재고ON As System.Windows.Forms.ComboBox
    Friend WithEvents gb전용계좌정보 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb예금주 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tb은행명 As System.Windows.Forms.TextBox
    Friend WithEvents tb계좌번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb전표번호범위끝 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents tb전표번호범위시작 As System.Windows.Forms.TextBox
    Friend WithEvents bt단가처리법 As System.Windows.Forms.Button
    Friend WithEvents cb단가처리법 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents tb공지사항_비고2 As System.Windows.Forms.TextBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents cb온라인주문_대대분류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
End Class
