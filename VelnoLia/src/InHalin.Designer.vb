Partial Class InHalin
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

    Friend WithEvents bt할인포인트취소 As System.Windows.Forms.Button
    Friend WithEvents bt할인포인트입력 As System.Windows.Forms.Button
    Friend WithEvents tb할인비고 As System.Windows.Forms.TextBox
    Friend WithEvents bt할인비고 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb할인율 As System.Windows.Forms.TextBox
    Friend WithEvents bt할인액 As System.Windows.Forms.Button
    Friend WithEvents tb할인액 As System.Windows.Forms.TextBox
    Friend WithEvents bt공급가액 As System.Windows.Forms.Button
    Friend WithEvents tb공급가액 As System.Windows.Forms.TextBox
    Friend WithEvents tb부가세 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb할인세액 As System.Windows.Forms.TextBox
    Friend WithEvents bt나누기 As System.Windows.Forms.Button
    Friend WithEvents gb품목구분 As System.Windows.Forms.GroupBox
    Friend WithEvents rd영세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd면세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd과세 As System.Windows.Forms.RadioButton
    Friend WithEvents rd포인트 As System.Windows.Forms.RadioButton
    Friend WithEvents rd할인 As System.Windows.Forms.RadioButton
    Friend WithEvents gb할인 As System.Windows.Forms.GroupBox
    Friend WithEvents gb포인트 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lb현재포인트 As System.Windows.Forms.Label
    Friend WithEvents bt포인트관리조회 As crystalButton
    Friend WithEvents tb사용할포인트 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button

    '폼 디자이너에 필요합니다.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bt할인포인트취소 = New System.Windows.Forms.Button
        Me.bt할인포인트입력 = New System.Windows.Forms.Button
        Me.tb할인비고 = New System.Windows.Forms.TextBox
        Me.bt할인비고 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb할인율 = New System.Windows.Forms.TextBox
        Me.bt할인액 = New System.Windows.Forms.Button
        Me.tb할인액 = New System.Windows.Forms.TextBox
        Me.bt공급가액 = New System.Windows.Forms.Button
        Me.tb공급가액 = New System.Windows.Forms.TextBox
        Me.tb부가세 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tb할인세액 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt나누기 = New System.Windows.Forms.Button
        Me.gb품목구분 = New System.Windows.Forms.GroupBox
        Me.rd영세 = New System.Windows.Forms.RadioButton
        Me.rd면세 = New System.Windows.Forms.RadioButton
        Me.rd과세 = New System.Windows.Forms.RadioButton
        Me.rd포인트 = New System.Windows.Forms.RadioButton
        Me.rd할인 = New System.Windows.Forms.RadioButton
        Me.gb할인 = New System.Windows.Forms.GroupBox
        Me.gb포인트 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.lb현재포인트 = New System.Windows.Forms.Label
        Me.tb사용할포인트 = New System.Windows.Forms.TextBox
        Me.bt포인트관리조회 = New crystalButton
        Me.gb품목구분.SuspendLayout()
        Me.gb할인.SuspendLayout()
        Me.gb포인트.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt할인포인트취소
        '
        Me.bt할인포인트취소.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인포인트취소.Location = New System.Drawing.Point(263, 442)
        Me.bt할인포인트취소.Name = "bt할인포인트취소"
        Me.bt할인포인트취소.Size = New System.Drawing.Size(103, 39)
        Me.bt할인포인트취소.TabIndex = 6
        Me.bt할인포인트취소.Text = "취소"
        '
        'bt할인포인트입력
        '
        Me.bt할인포인트입력.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인포인트입력.Location = New System.Drawing.Point(115, 442)
        Me.bt할인포인트입력.Name = "bt할인포인트입력"
        Me.bt할인포인트입력.Size = New System.Drawing.Size(109, 39)
        Me.bt할인포인트입력.TabIndex = 5
        Me.bt할인포인트입력.Text = "입력(Enter)"
        '
        'tb할인비고
        '
        Me.tb할인비고.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb할인비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb할인비고.Location = New System.Drawing.Point(232, 266)
        Me.tb할인비고.Name = "tb할인비고"
        Me.tb할인비고.Size = New System.Drawing.Size(140, 22)
        Me.tb할인비고.TabIndex = 4
        '
        'bt할인비고
        '
        Me.bt할인비고.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt할인비고.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인비고.Location = New System.Drawing.Point(136, 266)
        Me.bt할인비고.Name = "bt할인비고"
        Me.bt할인비고.Size = New System.Drawing.Size(72, 23)
        Me.bt할인비고.TabIndex = 85
        Me.bt할인비고.TabStop = False
        Me.bt할인비고.Text = "할인비고"
        Me.bt할인비고.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(219, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 12)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "%"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb할인율
        '
        Me.tb할인율.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb할인율.Location = New System.Drawing.Point(117, 171)
        Me.tb할인율.Name = "tb할인율"
        Me.tb할인율.Size = New System.Drawing.Size(96, 22)
        Me.tb할인율.TabIndex = 1
        '
        'bt할인액
        '
        Me.bt할인액.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt할인액.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인액.Location = New System.Drawing.Point(21, 139)
        Me.bt할인액.Name = "bt할인액"
        Me.bt할인액.Size = New System.Drawing.Size(72, 23)
        Me.bt할인액.TabIndex = 82
        Me.bt할인액.TabStop = False
        Me.bt할인액.Text = "할인액"
        Me.bt할인액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb할인액
        '
        Me.tb할인액.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb할인액.Location = New System.Drawing.Point(117, 139)
        Me.tb할인액.Name = "tb할인액"
        Me.tb할인액.Size = New System.Drawing.Size(96, 22)
        Me.tb할인액.TabIndex = 0
        Me.tb할인액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt공급가액
        '
        Me.bt공급가액.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt공급가액.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt공급가액.Location = New System.Drawing.Point(21, 72)
        Me.bt공급가액.Name = "bt공급가액"
        Me.bt공급가액.Size = New System.Drawing.Size(88, 23)
        Me.bt공급가액.TabIndex = 79
        Me.bt공급가액.TabStop = False
        Me.bt공급가액.Text = "공급가액"
        Me.bt공급가액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb공급가액
        '
        Me.tb공급가액.Font = New System.Drawing.Font("gulim", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb공급가액.Location = New System.Drawing.Point(117, 72)
        Me.tb공급가액.Name = "tb공급가액"
        Me.tb공급가액.Size = New System.Drawing.Size(140, 25)
        Me.tb공급가액.TabIndex = 80
        Me.tb공급가액.TabStop = False
        Me.tb공급가액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb부가세
        '
        Me.tb부가세.Font = New System.Drawing.Font("gulim", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb부가세.Location = New System.Drawing.Point(117, 104)
        Me.tb부가세.Name = "tb부가세"
        Me.tb부가세.Size = New System.Drawing.Size(140, 25)
        Me.tb부가세.TabIndex = 87
        Me.tb부가세.TabStop = False
        Me.tb부가세.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.Location = New System.Drawing.Point(21, 104)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 23)
        Me.Button1.TabIndex = 86
        Me.Button1.TabStop = False
        Me.Button1.Text = "부가세"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb할인세액
        '
        Me.tb할인세액.Font = New System.Drawing.Font("gulim", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb할인세액.Location = New System.Drawing.Point(117, 203)
        Me.tb할인세액.Name = "tb할인세액"
        Me.tb할인세액.Size = New System.Drawing.Size(140, 25)
        Me.tb할인세액.TabIndex = 2
        Me.tb할인세액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button2.Location = New System.Drawing.Point(21, 203)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 23)
        Me.Button2.TabIndex = 89
        Me.Button2.TabStop = False
        Me.Button2.Text = "할인세액"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt나누기
        '
        Me.bt나누기.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt나누기.Location = New System.Drawing.Point(219, 140)
        Me.bt나누기.Name = "bt나누기"
        Me.bt나누기.Size = New System.Drawing.Size(38, 24)
        Me.bt나누기.TabIndex = 90
        Me.bt나누기.TabStop = False
        Me.bt나누기.Text = "/1.1"
        '
        'gb품목구분
        '
        Me.gb품목구분.Controls.Add(Me.rd영세)
        Me.gb품목구분.Controls.Add(Me.rd면세)
        Me.gb품목구분.Controls.Add(Me.rd과세)
        Me.gb품목구분.Location = New System.Drawing.Point(21, 22)
        Me.gb품목구분.Name = "gb품목구분"
        Me.gb품목구분.Size = New System.Drawing.Size(236, 41)
        Me.gb품목구분.TabIndex = 130
        Me.gb품목구분.TabStop = False
        Me.gb품목구분.Text = "품목구분"
        '
        'rd영세
        '
        Me.rd영세.ForeColor = System.Drawing.Color.Black
        Me.rd영세.Location = New System.Drawing.Point(173, 17)
        Me.rd영세.Name = "rd영세"
        Me.rd영세.Size = New System.Drawing.Size(57, 16)
        Me.rd영세.TabIndex = 176
        Me.rd영세.Text = "영세"
        '
        'rd면세
        '
        Me.rd면세.ForeColor = System.Drawing.Color.Black
        Me.rd면세.Location = New System.Drawing.Point(96, 17)
        Me.rd면세.Name = "rd면세"
        Me.rd면세.Size = New System.Drawing.Size(57, 16)
        Me.rd면세.TabIndex = 175
        Me.rd면세.Text = "면세"
        '
        'rd과세
        '
        Me.rd과세.Checked = True
        Me.rd과세.ForeColor = System.Drawing.Color.Black
        Me.rd과세.Location = New System.Drawing.Point(16, 17)
        Me.rd과세.Name = "rd과세"
        Me.rd과세.Size = New System.Drawing.Size(57, 16)
        Me.rd과세.TabIndex = 174
        Me.rd과세.TabStop = True
        Me.rd과세.Text = "과세"
        '
        'rd포인트
        '
        Me.rd포인트.Font = New System.Drawing.Font("gulim", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd포인트.ForeColor = System.Drawing.Color.Red
        Me.rd포인트.Location = New System.Drawing.Point(24, 307)
        Me.rd포인트.Name = "rd포인트"
        Me.rd포인트.Size = New System.Drawing.Size(73, 41)
        Me.rd포인트.TabIndex = 2
        Me.rd포인트.Text = "포인트사용"
        '
        'rd할인
        '
        Me.rd할인.AutoSize = True
        Me.rd할인.Checked = True
        Me.rd할인.Font = New System.Drawing.Font("gulim", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd할인.ForeColor = System.Drawing.Color.Blue
        Me.rd할인.Location = New System.Drawing.Point(24, 23)
        Me.rd할인.Name = "rd할인"
        Me.rd할인.Size = New System.Drawing.Size(57, 19)
        Me.rd할인.TabIndex = 1
        Me.rd할인.TabStop = True
        Me.rd할인.Text = "할인"
        '
        'gb할인
        '
        Me.gb할인.Controls.Add(Me.gb품목구분)
        Me.gb할인.Controls.Add(Me.bt공급가액)
        Me.gb할인.Controls.Add(Me.bt할인액)
        Me.gb할인.Controls.Add(Me.bt나누기)
        Me.gb할인.Controls.Add(Me.tb공급가액)
        Me.gb할인.Controls.Add(Me.tb할인세액)
        Me.gb할인.Controls.Add(Me.tb할인액)
        Me.gb할인.Controls.Add(Me.Button2)
        Me.gb할인.Controls.Add(Me.tb할인율)
        Me.gb할인.Controls.Add(Me.tb부가세)
        Me.gb할인.Controls.Add(Me.Label1)
        Me.gb할인.Controls.Add(Me.Button1)
        Me.gb할인.Location = New System.Drawing.Point(115, 12)
        Me.gb할인.Name = "gb할인"
        Me.gb할인.Size = New System.Drawing.Size(279, 243)
        Me.gb할인.TabIndex = 0
        Me.gb할인.TabStop = False
        Me.gb할인.Text = "할인"
        '
        'gb포인트
        '
        Me.gb포인트.Controls.Add(Me.Button3)
        Me.gb포인트.Controls.Add(Me.lb현재포인트)
        Me.gb포인트.Controls.Add(Me.bt포인트관리조회)
        Me.gb포인트.Controls.Add(Me.tb사용할포인트)
        Me.gb포인트.Location = New System.Drawing.Point(115, 300)
        Me.gb포인트.Name = "gb포인트"
        Me.gb포인트.Size = New System.Drawing.Size(279, 114)
        Me.gb포인트.TabIndex = 3
        Me.gb포인트.TabStop = False
        Me.gb포인트.Text = "포인트"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("gulim", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button3.Location = New System.Drawing.Point(21, 21)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 23)
        Me.Button3.TabIndex = 429
        Me.Button3.TabStop = False
        Me.Button3.Text = "포인트"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lb현재포인트
        '
        Me.lb현재포인트.Font = New System.Drawing.Font("gulim", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb현재포인트.Location = New System.Drawing.Point(113, 24)
        Me.lb현재포인트.Name = "lb현재포인트"
        Me.lb현재포인트.Size = New System.Drawing.Size(146, 17)
        Me.lb현재포인트.TabIndex = 428
        Me.lb현재포인트.Text = "1000000"
        Me.lb현재포인트.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tb사용할포인트
        '
        Me.tb사용할포인트.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb사용할포인트.Font = New System.Drawing.Font("gulim", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb사용할포인트.ForeColor = System.Drawing.Color.Blue
        Me.tb사용할포인트.Location = New System.Drawing.Point(101, 61)
        Me.tb사용할포인트.Name = "tb사용할포인트"
        Me.tb사용할포인트.Size = New System.Drawing.Size(156, 32)
        Me.tb사용할포인트.TabIndex = 0
        Me.tb사용할포인트.Text = "5000"
        Me.tb사용할포인트.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt포인트관리조회
        '
        Me.bt포인트관리조회.AlignCenter = True
        Me.bt포인트관리조회.BackColor = System.Drawing.Color.White
        Me.bt포인트관리조회.BKColor = System.Drawing.Color.White
        Me.bt포인트관리조회.BorderColor = System.Drawing.Color.DarkBlue
        Me.bt포인트관리조회.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.bt포인트관리조회.CaptionText = "포인트관리"
        Me.bt포인트관리조회.CaptionTextBottom = ""
        Me.bt포인트관리조회.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt포인트관리조회.Font = New System.Drawing.Font("gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt포인트관리조회.FontBottom = Nothing
        Me.bt포인트관리조회.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt포인트관리조회.HColor = System.Drawing.Color.DodgerBlue
        Me.bt포인트관리조회.Location = New System.Drawing.Point(21, 60)
        Me.bt포인트관리조회.Name = "bt포인트관리조회"
        Me.bt포인트관리조회.PlaySound = False
        Me.bt포인트관리조회.RoundButton = True
        Me.bt포인트관리조회.Size = New System.Drawing.Size(72, 33)
        Me.bt포인트관리조회.SoundFile = "C:\WINNT40\MEDIA\The Microsoft Sound.wav"
        Me.bt포인트관리조회.TabIndex = 427
        Me.bt포인트관리조회.TabStop = False
        Me.bt포인트관리조회.TopGradientColor = System.Drawing.Color.White
        Me.bt포인트관리조회.Value = ""
        '
        'InHalin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(417, 509)
        Me.Controls.Add(Me.gb포인트)
        Me.Controls.Add(Me.gb할인)
        Me.Controls.Add(Me.rd포인트)
        Me.Controls.Add(Me.bt할인비고)
        Me.Controls.Add(Me.rd할인)
        Me.Controls.Add(Me.bt할인포인트취소)
        Me.Controls.Add(Me.bt할인포인트입력)
        Me.Controls.Add(Me.tb할인비고)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InHalin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "할인처리"
        Me.gb품목구분.ResumeLayout(False)
        Me.gb할인.ResumeLayout(False)
        Me.gb할인.PerformLayout()
        Me.gb포인트.ResumeLayout(False)
        Me.gb포인트.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
