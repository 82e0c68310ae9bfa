<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LOCAL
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LOCAL))
        Me.ck거래없는거래처의출력포함 = New System.Windows.Forms.CheckBox
        Me.bt품목선택 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.gb거래처범위 = New System.Windows.Forms.GroupBox
        Me.gb출력기간 = New System.Windows.Forms.GroupBox
        Me.gb품목입력 = New System.Windows.Forms.GroupBox
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lbPer = New System.Windows.Forms.Label
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck거래처잔액출력 = New System.Windows.Forms.CheckBox
        Me.lbTIME = New System.Windows.Forms.Label
        Me.rd매입 = New System.Windows.Forms.RadioButton
        Me.rd매출 = New System.Windows.Forms.RadioButton
        Me.gb거래처범위.SuspendLayout()
        Me.gb출력기간.SuspendLayout()
        Me.gb품목입력.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck거래없는거래처의출력포함
        '
        Me.ck거래없는거래처의출력포함.Location = New System.Drawing.Point(8, 232)
        Me.ck거래없는거래처의출력포함.Name = "ck거래없는거래처의출력포함"
        Me.ck거래없는거래처의출력포함.Size = New System.Drawing.Size(216, 24)
        Me.ck거래없는거래처의출력포함.TabIndex = 42
        Me.ck거래없는거래처의출력포함.Text = "거래없는 거래처의 출력포함"
        '
        'bt품목선택
        '
        Me.bt품목선택.Location = New System.Drawing.Point(40, 24)
        Me.bt품목선택.Name = "bt품목선택"
        Me.bt품목선택.Size = New System.Drawing.Size(128, 32)
        Me.bt품목선택.TabIndex = 41
        Me.bt품목선택.Text = "품목찾기"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(192, 16)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 39
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 16)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 38
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(40, 72)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(128, 21)
        Me.tb품명.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(169, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(40, 104)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(128, 21)
        Me.tb규격.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "품명"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "규격"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(80, 72)
        Me.lb전체출력.Name = "lb전체출력"
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 81
        Me.lb전체출력.Text = "거래처 전체출력(COMMENT)"
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "정 렬 순"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 112)
        Me.cb거래처정렬.Name = "cb거래처정렬"
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 79
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "부터"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(208, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "까지"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = "tb거래처끝범위"
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 75
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = "tb거래처시작범위"
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 74
        '
        'gb거래처범위
        '
        Me.gb거래처범위.Controls.Add(Me.lb전체출력)
        Me.gb거래처범위.Controls.Add(Me.Label5)
        Me.gb거래처범위.Controls.Add(Me.cb거래처정렬)
        Me.gb거래처범위.Controls.Add(Me.Label6)
        Me.gb거래처범위.Controls.Add(Me.Label7)
        Me.gb거래처범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb거래처범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb거래처범위.Location = New System.Drawing.Point(208, 80)
        Me.gb거래처범위.Name = "gb거래처범위"
        Me.gb거래처범위.Size = New System.Drawing.Size(248, 144)
        Me.gb거래처범위.TabIndex = 3
        Me.gb거래처범위.TabStop = False
        Me.gb거래처범위.Text = "거 래 처"
        '
        'gb출력기간
        '
        Me.gb출력기간.Controls.Add(Me.Label2)
        Me.gb출력기간.Controls.Add(Me.dt1)
        Me.gb출력기간.Controls.Add(Me.dt2)
        Me.gb출력기간.Location = New System.Drawing.Point(8, 16)
        Me.gb출력기간.Name = "gb출력기간"
        Me.gb출력기간.Size = New System.Drawing.Size(360, 48)
        Me.gb출력기간.TabIndex = 2
        Me.gb출력기간.TabStop = False
        Me.gb출력기간.Text = "매입 매출 기간"
        '
        'gb품목입력
        '
        Me.gb품목입력.Controls.Add(Me.Label4)
        Me.gb품목입력.Controls.Add(Me.Label3)
        Me.gb품목입력.Controls.Add(Me.tb규격)
        Me.gb품목입력.Controls.Add(Me.tb품명)
        Me.gb품목입력.Controls.Add(Me.bt품목선택)
        Me.gb품목입력.Location = New System.Drawing.Point(8, 80)
        Me.gb품목입력.Name = "gb품목입력"
        Me.gb품목입력.Size = New System.Drawing.Size(184, 144)
        Me.gb품목입력.TabIndex = 0
        Me.gb품목입력.TabStop = False
        Me.gb품목입력.Text = "특정 품목에 대한 매입 매출 현황"
        '
        'PBar1
        '
        Me.PBar1.Location = New System.Drawing.Point(8, 320)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(392, 23)
        Me.PBar1.TabIndex = 2
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lbPer
        '
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(406, 315)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(48, 16)
        Me.lbPer.TabIndex = 104
        Me.lbPer.Text = ".%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(256, 264)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(120, 40)
        Me.bt종료.TabIndex = 4
        Me.bt종료.Text = "종   료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(88, 264)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "출   력"
        '
        'ck거래처잔액출력
        '
        Me.ck거래처잔액출력.Location = New System.Drawing.Point(336, 232)
        Me.ck거래처잔액출력.Name = "ck거래처잔액출력"
        Me.ck거래처잔액출력.Size = New System.Drawing.Size(120, 24)
        Me.ck거래처잔액출력.TabIndex = 107
        Me.ck거래처잔액출력.Text = "거래처잔액출력"
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(400, 329)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 125
        Me.lbTIME.Text = "TIME"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'rd매입
        '
        Me.rd매입.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매입.ForeColor = System.Drawing.Color.Blue
        Me.rd매입.Location = New System.Drawing.Point(381, 42)
        Me.rd매입.Name = "rd매입"
        Me.rd매입.Size = New System.Drawing.Size(64, 24)
        Me.rd매입.TabIndex = 129
        Me.rd매입.Text = "매입"
        '
        'rd매출
        '
        Me.rd매출.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd매출.ForeColor = System.Drawing.Color.Red
        Me.rd매출.Location = New System.Drawing.Point(381, 16)
        Me.rd매출.Name = "rd매출"
        Me.rd매출.Size = New System.Drawing.Size(64, 24)
        Me.rd매출.TabIndex = 128
        Me.rd매출.Text = "매출"
        '
        'LOCAL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(464, 352)
        Me.Controls.Add(Me.rd매입)
        Me.Controls.Add(Me.rd매출)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.ck거래처잔액출력)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb품목입력)
        Me.Controls.Add(Me.gb출력기간)
        Me.Controls.Add(Me.gb거래처범위)
        Me.Controls.Add(Me.ck거래없는거래처의출력포함)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lbPer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "LOCAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처 별 매출 조회"
        Me.gb거래처범위.ResumeLayout(False)
        Me.gb거래처범위.PerformLayout()
        Me.gb출력기간.ResumeLayout(False)
        Me.gb출력기간.PerformLayout()
        Me.gb품목입력.ResumeLayout(False)
        Me.gb품목입력.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt품목선택 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ck거래없는거래처의출력포함 As System.Windows.Forms.CheckBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents gb품목입력 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents ck거래처잔액출력 As System.Windows.Forms.CheckBox
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents gb거래처범위 As System.Windows.Forms.GroupBox
    Friend WithEvents rd매입 As System.Windows.Forms.RadioButton
    Friend WithEvents rd매출 As System.Windows.Forms.RadioButton
    Friend WithEvents gb출력기간 As System.Windows.Forms.GroupBox

End Class
