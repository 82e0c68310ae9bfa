<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrilerexSteel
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

    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents lb분류 As System.Windows.Forms.Label
    Friend WithEvents lb수량 As System.Windows.Forms.Label
    Friend WithEvents lb가로 As System.Windows.Forms.Label
    Friend WithEvents lb세로 As System.Windows.Forms.Label
    Friend WithEvents tb가로실규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb수량 As System.Windows.Forms.TextBox
    Friend WithEvents tb세로실규격 As System.Windows.Forms.TextBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents lb규격 As System.Windows.Forms.Label
    Friend WithEvents cb반올림 As System.Windows.Forms.ComboBox
    Friend WithEvents cb수량적용전후 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb소수이하처리 As System.Windows.Forms.ComboBox
    Friend WithEvents lb로스 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tb가로로스 As System.Windows.Forms.TextBox
    Friend WithEvents tb세로로스 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdKg As System.Windows.Forms.RadioButton
    Friend WithEvents rdEA As System.Windows.Forms.RadioButton
    Friend WithEvents lb가로mm As System.Windows.Forms.Label
    Friend WithEvents lb세로mm As System.Windows.Forms.Label
    Friend WithEvents ck최근값기억 As System.Windows.Forms.CheckBox
    Friend WithEvents lb비중 As System.Windows.Forms.Label
    Friend WithEvents lb구조율 As System.Windows.Forms.Label
    Friend WithEvents cb구조율계산법 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tb가로실규격 = New System.Windows.Forms.TextBox
        Me.tb수량 = New System.Windows.Forms.TextBox
        Me.tb세로실규격 = New System.Windows.Forms.TextBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.lb분류 = New System.Windows.Forms.Label
        Me.lb수량 = New System.Windows.Forms.Label
        Me.lb가로 = New System.Windows.Forms.Label
        Me.lb세로 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb규격 = New System.Windows.Forms.Label
        Me.cb반올림 = New System.Windows.Forms.ComboBox
        Me.cb수량적용전후 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb소수이하처리 = New System.Windows.Forms.ComboBox
        Me.lb로스 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb가로로스 = New System.Windows.Forms.TextBox
        Me.tb세로로스 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.rdKg = New System.Windows.Forms.RadioButton
        Me.rdEA = New System.Windows.Forms.RadioButton
        Me.lb가로mm = New System.Windows.Forms.Label
        Me.lb세로mm = New System.Windows.Forms.Label
        Me.ck최근값기억 = New System.Windows.Forms.CheckBox
        Me.lb비중 = New System.Windows.Forms.Label
        Me.lb구조율 = New System.Windows.Forms.Label
        Me.cb구조율계산법 = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb가로실규격
        '
        Me.tb가로실규격.Location = New System.Drawing.Point(61, 56)
        Me.tb가로실규격.Name = "tb가로실규격"
        Me.tb가로실규격.Size = New System.Drawing.Size(83, 21)
        Me.tb가로실규격.TabIndex = 0
        '
        'tb수량
        '
        Me.tb수량.Location = New System.Drawing.Point(328, 56)
        Me.tb수량.Name = "tb수량"
        Me.tb수량.Size = New System.Drawing.Size(100, 21)
        Me.tb수량.TabIndex = 2
        Me.tb수량.Text = "1"
        '
        'tb세로실규격
        '
        Me.tb세로실규격.Location = New System.Drawing.Point(61, 88)
        Me.tb세로실규격.Name = "tb세로실규격"
        Me.tb세로실규격.Size = New System.Drawing.Size(83, 21)
        Me.tb세로실규격.TabIndex = 1
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(462, 14)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(112, 40)
        Me.bt확인.TabIndex = 4
        Me.bt확인.Text = "확인"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(462, 62)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = "취소"
        '
        'lb분류
        '
        Me.lb분류.AutoSize = True
        Me.lb분류.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb분류.Location = New System.Drawing.Point(8, 8)
        Me.lb분류.Name = "lb분류"
        Me.lb분류.Size = New System.Drawing.Size(42, 16)
        Me.lb분류.TabIndex = 6
        Me.lb분류.Text = "원형"
        '
        'lb수량
        '
        Me.lb수량.AutoSize = True
        Me.lb수량.Location = New System.Drawing.Point(293, 59)
        Me.lb수량.Name = "lb수량"
        Me.lb수량.Size = New System.Drawing.Size(29, 12)
        Me.lb수량.TabIndex = 7
        Me.lb수량.Text = "수량"
        Me.lb수량.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb가로
        '
        Me.lb가로.AutoSize = True
        Me.lb가로.Location = New System.Drawing.Point(8, 59)
        Me.lb가로.Name = "lb가로"
        Me.lb가로.Size = New System.Drawing.Size(29, 12)
        Me.lb가로.TabIndex = 8
        Me.lb가로.Text = "가로"
        Me.lb가로.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb세로
        '
        Me.lb세로.AutoSize = True
        Me.lb세로.Location = New System.Drawing.Point(8, 91)
        Me.lb세로.Name = "lb세로"
        Me.lb세로.Size = New System.Drawing.Size(29, 12)
        Me.lb세로.TabIndex = 9
        Me.lb세로.Text = "세로"
        Me.lb세로.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lb규격
        '
        Me.lb규격.AutoSize = True
        Me.lb규격.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb규격.ForeColor = System.Drawing.Color.Blue
        Me.lb규격.Location = New System.Drawing.Point(8, 124)
        Me.lb규격.Name = "lb규격"
        Me.lb규격.Size = New System.Drawing.Size(59, 12)
        Me.lb규격.TabIndex = 10
        Me.lb규격.Text = "단위중량"
        Me.lb규격.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb반올림
        '
        Me.cb반올림.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb반올림.Location = New System.Drawing.Point(19, 59)
        Me.cb반올림.Name = "cb반올림"
        Me.cb반올림.Size = New System.Drawing.Size(100, 20)
        Me.cb반올림.TabIndex = 12
        Me.cb반올림.TabStop = False
        '
        'cb수량적용전후
        '
        Me.cb수량적용전후.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb수량적용전후.Location = New System.Drawing.Point(150, 59)
        Me.cb수량적용전후.Name = "cb수량적용전후"
        Me.cb수량적용전후.Size = New System.Drawing.Size(117, 20)
        Me.cb수량적용전후.TabIndex = 13
        Me.cb수량적용전후.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb소수이하처리)
        Me.GroupBox1.Controls.Add(Me.cb반올림)
        Me.GroupBox1.Controls.Add(Me.cb수량적용전후)
        Me.GroupBox1.Location = New System.Drawing.Point(291, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 90)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Box"
        '
        'cb소수이하처리
        '
        Me.cb소수이하처리.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb소수이하처리.Location = New System.Drawing.Point(19, 24)
        Me.cb소수이하처리.Name = "cb소수이하처리"
        Me.cb소수이하처리.Size = New System.Drawing.Size(248, 20)
        Me.cb소수이하처리.TabIndex = 15
        Me.cb소수이하처리.TabStop = False
        '
        'lb로스
        '
        Me.lb로스.AutoSize = True
        Me.lb로스.Location = New System.Drawing.Point(172, 39)
        Me.lb로스.Name = "lb로스"
        Me.lb로스.Size = New System.Drawing.Size(29, 12)
        Me.lb로스.TabIndex = 16
        Me.lb로스.Text = "로스"
        Me.lb로스.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(77, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "가로세"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tb가로로스
        '
        Me.tb가로로스.Location = New System.Drawing.Point(159, 56)
        Me.tb가로로스.Name = "tb가로로스"
        Me.tb가로로스.Size = New System.Drawing.Size(62, 21)
        Me.tb가로로스.TabIndex = 18
        '
        'tb세로로스
        '
        Me.tb세로로스.Location = New System.Drawing.Point(159, 88)
        Me.tb세로로스.Name = "tb세로로스"
        Me.tb세로로스.Size = New System.Drawing.Size(62, 21)
        Me.tb세로로스.TabIndex = 19
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(293, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "무게"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'rdKg
        '
        Me.rdKg.AutoSize = True
        Me.rdKg.Checked = True
        Me.rdKg.Location = New System.Drawing.Point(329, 88)
        Me.rdKg.Name = "rdKg"
        Me.rdKg.Size = New System.Drawing.Size(38, 16)
        Me.rdKg.TabIndex = 21
        Me.rdKg.TabStop = True
        Me.rdKg.Text = "Kg"
        Me.rdKg.UseVisualStyleBackColor = True
        '
        'rdEA
        '
        Me.rdEA.AutoSize = True
        Me.rdEA.Location = New System.Drawing.Point(390, 87)
        Me.rdEA.Name = "rdEA"
        Me.rdEA.Size = New System.Drawing.Size(39, 16)
        Me.rdEA.TabIndex = 22
        Me.rdEA.Text = "EA"
        Me.rdEA.UseVisualStyleBackColor = True
        '
        'lb가로mm
        '
        Me.lb가로mm.AutoSize = True
        Me.lb가로mm.Location = New System.Drawing.Point(224, 61)
        Me.lb가로mm.Name = "lb가로mm"
        Me.lb가로mm.Size = New System.Drawing.Size(27, 12)
        Me.lb가로mm.TabIndex = 23
        Me.lb가로mm.Text = "밀리"
        Me.lb가로mm.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb세로mm
        '
        Me.lb세로mm.AutoSize = True
        Me.lb세로mm.Location = New System.Drawing.Point(224, 92)
        Me.lb세로mm.Name = "lb세로mm"
        Me.lb세로mm.Size = New System.Drawing.Size(27, 12)
        Me.lb세로mm.TabIndex = 24
        Me.lb세로mm.Text = "밀리"
        Me.lb세로mm.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ck최근값기억
        '
        Me.ck최근값기억.AutoSize = True
        Me.ck최근값기억.Location = New System.Drawing.Point(10, 197)
        Me.ck최근값기억.Name = "ck최근값기억"
        Me.ck최근값기억.Size = New System.Drawing.Size(84, 16)
        Me.ck최근값기억.TabIndex = 25
        Me.ck최근값기억.Text = "최근값기억"
        Me.ck최근값기억.UseVisualStyleBackColor = True
        '
        'lb비중
        '
        Me.lb비중.AutoSize = True
        Me.lb비중.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb비중.ForeColor = System.Drawing.Color.Blue
        Me.lb비중.Location = New System.Drawing.Point(8, 148)
        Me.lb비중.Name = "lb비중"
        Me.lb비중.Size = New System.Drawing.Size(59, 12)
        Me.lb비중.TabIndex = 26
        Me.lb비중.Text = "구조재A"
        Me.lb비중.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lb구조율
        '
        Me.lb구조율.AutoSize = True
        Me.lb구조율.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb구조율.ForeColor = System.Drawing.Color.Blue
        Me.lb구조율.Location = New System.Drawing.Point(8, 172)
        Me.lb구조율.Name = "lb구조율"
        Me.lb구조율.Size = New System.Drawing.Size(59, 12)
        Me.lb구조율.TabIndex = 27
        Me.lb구조율.Text = "구조율"
        Me.lb구조율.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb구조율계산법
        '
        Me.cb구조율계산법.AutoCompleteCustomSource.AddRange(New String() {"thk * 0.87 + O * 0.78", "(O - t) * t * 0.74", "((thk * 0.87) + (OD * 0.78)) / 2"})
        Me.cb구조율계산법.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb구조율계산법.Location = New System.Drawing.Point(104, 195)
        Me.cb구조율계산법.Name = "cb구조율계산법"
        Me.cb구조율계산법.Size = New System.Drawing.Size(181, 20)
        Me.cb구조율계산법.TabIndex = 28
        Me.cb구조율계산법.TabStop = False
        '
        'PrilerexSteel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(585, 221)
        Me.Controls.Add(Me.cb구조율계산법)
        Me.Controls.Add(Me.lb구조율)
        Me.Controls.Add(Me.lb비중)
        Me.Controls.Add(Me.ck최근값기억)
        Me.Controls.Add(Me.lb세로mm)
        Me.Controls.Add(Me.lb가로mm)
        Me.Controls.Add(Me.rdEA)
        Me.Controls.Add(Me.rdKg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tb세로로스)
        Me.Controls.Add(Me.tb가로로스)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lb로스)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lb규격)
        Me.Controls.Add(Me.lb세로)
        Me.Controls.Add(Me.lb가로)
        Me.Controls.Add(Me.lb수량)
        Me.Controls.Add(Me.lb분류)
        Me.Controls.Add(Me.tb세로실규격)
        Me.Controls.Add(Me.tb수량)
        Me.Controls.Add(Me.tb가로실규격)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "PrilerexSteel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "철강 중량 계산"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
