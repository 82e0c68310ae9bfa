Imports ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MISUBUL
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
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If e6EgGHlmH(15028) Then Exit Sub
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MISUBUL))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.up출력년도 = New System.Windows.Forms.NumericUpDown
        Me.ck소계 = New System.Windows.Forms.CheckBox
        Me.tb소계 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rd금월매출 = New System.Windows.Forms.RadioButton
        Me.rd황색거래처 = New System.Windows.Forms.RadioButton
        Me.rd적색거래처 = New System.Windows.Forms.RadioButton
        Me.gb출력범위 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb거래처끝범위 = New System.Windows.Forms.TextBox
        Me.tb거래처시작범위 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cb거래처정렬 = New System.Windows.Forms.ComboBox
        Me.lb전체출력 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        CType(Me.up출력년도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.gb출력범위.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.up출력년도)
        Me.GroupBox4.Location = New System.Drawing.Point(272, 176)
        Me.GroupBox4.Name = eaFkVdCf4(2847476)
        Me.GroupBox4.Size = New System.Drawing.Size(128, 56)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = eaFkVdCf4(2847498)
        '
        'up출력년도
        '
        Me.up출력년도.Font = New System.Drawing.Font(eaFkVdCf4(2847510), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up출력년도.Location = New System.Drawing.Point(32, 19)
        Me.up출력년도.Maximum = New Decimal(New Integer() {2050, 0, 0, 0})
        Me.up출력년도.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.up출력년도.Name = eaFkVdCf4(2847518)
        Me.up출력년도.Size = New System.Drawing.Size(64, 26)
        Me.up출력년도.TabIndex = 4
        Me.up출력년도.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'ck소계
        '
        Me.ck소계.Location = New System.Drawing.Point(120, 96)
        Me.ck소계.Name = eaFkVdCf4(2847534)
        Me.ck소계.Size = New System.Drawing.Size(48, 24)
        Me.ck소계.TabIndex = 0
        Me.ck소계.Text = eaFkVdCf4(2847546)
        '
        'tb소계
        '
        Me.tb소계.Location = New System.Drawing.Point(208, 96)
        Me.tb소계.Name = eaFkVdCf4(2847554)
        Me.tb소계.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tb소계.Size = New System.Drawing.Size(32, 21)
        Me.tb소계.TabIndex = 84
        Me.tb소계.Text = eaFkVdCf4(2847566)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(176, 101)
        Me.Label7.Name = eaFkVdCf4(2847572)
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = eaFkVdCf4(2847588)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd금월매출)
        Me.GroupBox1.Controls.Add(Me.rd황색거래처)
        Me.GroupBox1.Controls.Add(Me.rd적색거래처)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox1.Name = eaFkVdCf4(2847596)
        Me.GroupBox1.Size = New System.Drawing.Size(248, 112)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = eaFkVdCf4(2847618)
        '
        'rd금월매출
        '
        Me.rd금월매출.Location = New System.Drawing.Point(16, 80)
        Me.rd금월매출.Name = eaFkVdCf4(2847632)
        Me.rd금월매출.Size = New System.Drawing.Size(160, 24)
        Me.rd금월매출.TabIndex = 2
        Me.rd금월매출.Text = eaFkVdCf4(2847648)
        '
        'rd황색거래처
        '
        Me.rd황색거래처.Location = New System.Drawing.Point(16, 52)
        Me.rd황색거래처.Name = eaFkVdCf4(2847668)
        Me.rd황색거래처.Size = New System.Drawing.Size(160, 24)
        Me.rd황색거래처.TabIndex = 1
        Me.rd황색거래처.Text = eaFkVdCf4(2847686)
        '
        'rd적색거래처
        '
        Me.rd적색거래처.Location = New System.Drawing.Point(16, 24)
        Me.rd적색거래처.Name = eaFkVdCf4(2847700)
        Me.rd적색거래처.Size = New System.Drawing.Size(160, 24)
        Me.rd적색거래처.TabIndex = 0
        Me.rd적색거래처.Text = eaFkVdCf4(2847718)
        '
        'gb출력범위
        '
        Me.gb출력범위.Controls.Add(Me.Label3)
        Me.gb출력범위.Controls.Add(Me.Label2)
        Me.gb출력범위.Controls.Add(Me.tb거래처끝범위)
        Me.gb출력범위.Controls.Add(Me.tb거래처시작범위)
        Me.gb출력범위.Controls.Add(Me.Label4)
        Me.gb출력범위.Controls.Add(Me.cb거래처정렬)
        Me.gb출력범위.Controls.Add(Me.lb전체출력)
        Me.gb출력범위.Controls.Add(Me.ck소계)
        Me.gb출력범위.Controls.Add(Me.tb소계)
        Me.gb출력범위.Controls.Add(Me.Label7)
        Me.gb출력범위.Location = New System.Drawing.Point(8, 8)
        Me.gb출력범위.Name = eaFkVdCf4(2847732)
        Me.gb출력범위.Size = New System.Drawing.Size(248, 152)
        Me.gb출력범위.TabIndex = 0
        Me.gb출력범위.TabStop = False
        Me.gb출력범위.Text = eaFkVdCf4(2847748)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(80, 48)
        Me.Label3.Name = eaFkVdCf4(2847768)
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = eaFkVdCf4(2847784)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(200, 48)
        Me.Label2.Name = eaFkVdCf4(2847792)
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = eaFkVdCf4(2847808)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb거래처끝범위
        '
        Me.tb거래처끝범위.Location = New System.Drawing.Point(128, 24)
        Me.tb거래처끝범위.Name = eaFkVdCf4(2847816)
        Me.tb거래처끝범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처끝범위.TabIndex = 1
        '
        'tb거래처시작범위
        '
        Me.tb거래처시작범위.Location = New System.Drawing.Point(8, 24)
        Me.tb거래처시작범위.Name = eaFkVdCf4(2847836)
        Me.tb거래처시작범위.Size = New System.Drawing.Size(112, 21)
        Me.tb거래처시작범위.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = eaFkVdCf4(2847858)
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = eaFkVdCf4(2847874)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb거래처정렬
        '
        Me.cb거래처정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb거래처정렬.Location = New System.Drawing.Point(8, 120)
        Me.cb거래처정렬.Name = eaFkVdCf4(2847886)
        Me.cb거래처정렬.Size = New System.Drawing.Size(232, 20)
        Me.cb거래처정렬.TabIndex = 71
        '
        'lb전체출력
        '
        Me.lb전체출력.AutoSize = True
        Me.lb전체출력.ForeColor = System.Drawing.Color.Blue
        Me.lb전체출력.Location = New System.Drawing.Point(72, 72)
        Me.lb전체출력.Name = eaFkVdCf4(2847904)
        Me.lb전체출력.Size = New System.Drawing.Size(149, 12)
        Me.lb전체출력.TabIndex = 73
        Me.lb전체출력.Text = eaFkVdCf4(2847920)
        Me.lb전체출력.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject(eaFkVdCf4(2847952)), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(272, 64)
        Me.bt취소.Name = eaFkVdCf4(2847976)
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 114
        Me.bt취소.Text = eaFkVdCf4(2847988)
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject(eaFkVdCf4(2848012)), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(272, 16)
        Me.bt인쇄.Name = eaFkVdCf4(2848036)
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 113
        Me.bt인쇄.Text = eaFkVdCf4(2848048)
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'MISUBUL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(408, 301)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gb출력범위)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = eaFkVdCf4(2848076)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = eaFkVdCf4(2848094)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.up출력년도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.gb출력범위.ResumeLayout(False)
        Me.gb출력범위.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents up출력년도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ck소계 As System.Windows.Forms.CheckBox
    Friend WithEvents tb소계 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd금월매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd황색거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents rd적색거래처 As System.Windows.Forms.RadioButton
    Friend WithEvents gb출력범위 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb거래처끝범위 As System.Windows.Forms.TextBox
    Friend WithEvents tb거래처시작범위 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb거래처정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents lb전체출력 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
End Class
