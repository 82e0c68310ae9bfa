<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eTAX_Charge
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
        Me.components = New System.ComponentModel.Container
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt적용 = New System.Windows.Forms.Button
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb기존 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lb합계 = New System.Windows.Forms.Label
        Me.tb기존 = New System.Windows.Forms.TextBox
        Me.tb합계 = New System.Windows.Forms.TextBox
        Me.tb충전 = New System.Windows.Forms.TextBox
        Me.bt150 = New System.Windows.Forms.Button
        Me.bt300 = New System.Windows.Forms.Button
        Me.bt650 = New System.Windows.Forms.Button
        Me.bt215 = New System.Windows.Forms.Button
        Me.bt385 = New System.Windows.Forms.Button
        Me.bt830 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.up배수 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ck서비스기록 = New System.Windows.Forms.CheckBox
        CType(Me.up배수, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.Location = New System.Drawing.Point(369, 118)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 41)
        Me.bt취소.TabIndex = 2
        Me.bt취소.Text = "취소"
        Me.bt취소.UseCompatibleTextRendering = True
        '
        'bt적용
        '
        Me.bt적용.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt적용.Location = New System.Drawing.Point(369, 55)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(88, 41)
        Me.bt적용.TabIndex = 1
        Me.bt적용.Text = "적용"
        Me.bt적용.UseCompatibleTextRendering = True
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'lb기존
        '
        Me.lb기존.AutoSize = True
        Me.lb기존.Location = New System.Drawing.Point(4, 19)
        Me.lb기존.Name = "lb기존"
        Me.lb기존.Size = New System.Drawing.Size(29, 12)
        Me.lb기존.TabIndex = 39
        Me.lb기존.Text = "기존"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(119, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "충전"
        '
        'lb합계
        '
        Me.lb합계.AutoSize = True
        Me.lb합계.Location = New System.Drawing.Point(237, 19)
        Me.lb합계.Name = "lb합계"
        Me.lb합계.Size = New System.Drawing.Size(29, 12)
        Me.lb합계.TabIndex = 41
        Me.lb합계.Text = "합계"
        '
        'tb기존
        '
        Me.tb기존.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb기존.Location = New System.Drawing.Point(36, 12)
        Me.tb기존.Name = "tb기존"
        Me.tb기존.ReadOnly = True
        Me.tb기존.Size = New System.Drawing.Size(73, 26)
        Me.tb기존.TabIndex = 42
        Me.tb기존.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb합계
        '
        Me.tb합계.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb합계.Location = New System.Drawing.Point(267, 12)
        Me.tb합계.Name = "tb합계"
        Me.tb합계.ReadOnly = True
        Me.tb합계.Size = New System.Drawing.Size(73, 26)
        Me.tb합계.TabIndex = 43
        Me.tb합계.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tb충전
        '
        Me.tb충전.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb충전.Location = New System.Drawing.Point(150, 12)
        Me.tb충전.Name = "tb충전"
        Me.tb충전.Size = New System.Drawing.Size(73, 26)
        Me.tb충전.TabIndex = 0
        '
        'bt150
        '
        Me.bt150.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt150.Location = New System.Drawing.Point(36, 55)
        Me.bt150.Name = "bt150"
        Me.bt150.Size = New System.Drawing.Size(73, 41)
        Me.bt150.TabIndex = 45
        Me.bt150.Text = "150" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(1000)"
        Me.bt150.UseCompatibleTextRendering = True
        '
        'bt300
        '
        Me.bt300.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt300.Location = New System.Drawing.Point(150, 55)
        Me.bt300.Name = "bt300"
        Me.bt300.Size = New System.Drawing.Size(73, 41)
        Me.bt300.TabIndex = 46
        Me.bt300.Text = "300" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(2110)"
        Me.bt300.UseCompatibleTextRendering = True
        '
        'bt650
        '
        Me.bt650.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt650.Location = New System.Drawing.Point(267, 55)
        Me.bt650.Name = "bt650"
        Me.bt650.Size = New System.Drawing.Size(73, 41)
        Me.bt650.TabIndex = 47
        Me.bt650.Text = "650" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(5340)"
        Me.bt650.UseCompatibleTextRendering = True
        '
        'bt215
        '
        Me.bt215.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt215.Location = New System.Drawing.Point(36, 118)
        Me.bt215.Name = "bt215"
        Me.bt215.Size = New System.Drawing.Size(73, 41)
        Me.bt215.TabIndex = 48
        Me.bt215.Text = "215"
        Me.bt215.UseCompatibleTextRendering = True
        '
        'bt385
        '
        Me.bt385.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt385.Location = New System.Drawing.Point(150, 118)
        Me.bt385.Name = "bt385"
        Me.bt385.Size = New System.Drawing.Size(73, 41)
        Me.bt385.TabIndex = 49
        Me.bt385.Text = "385"
        Me.bt385.UseCompatibleTextRendering = True
        '
        'bt830
        '
        Me.bt830.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt830.Location = New System.Drawing.Point(267, 118)
        Me.bt830.Name = "bt830"
        Me.bt830.Size = New System.Drawing.Size(73, 41)
        Me.bt830.TabIndex = 50
        Me.bt830.Text = "830"
        Me.bt830.UseCompatibleTextRendering = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 12)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "TM"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "배수"
        '
        'up배수
        '
        Me.up배수.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up배수.Location = New System.Drawing.Point(373, 13)
        Me.up배수.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.up배수.Name = "up배수"
        Me.up배수.Size = New System.Drawing.Size(40, 25)
        Me.up배수.TabIndex = 59
        Me.up배수.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(419, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "배수"
        '
        'tb비고
        '
        Me.tb비고.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.Location = New System.Drawing.Point(36, 175)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(187, 26)
        Me.tb비고.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "비고"
        '
        'ck서비스기록
        '
        Me.ck서비스기록.AutoSize = True
        Me.ck서비스기록.Checked = True
        Me.ck서비스기록.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck서비스기록.Location = New System.Drawing.Point(267, 182)
        Me.ck서비스기록.Name = "ck서비스기록"
        Me.ck서비스기록.Size = New System.Drawing.Size(84, 16)
        Me.ck서비스기록.TabIndex = 63
        Me.ck서비스기록.Text = "서비스기록"
        Me.ck서비스기록.UseVisualStyleBackColor = True
        '
        'eTAX_Charge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 213)
        Me.Controls.Add(Me.ck서비스기록)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.up배수)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt830)
        Me.Controls.Add(Me.bt385)
        Me.Controls.Add(Me.bt215)
        Me.Controls.Add(Me.bt650)
        Me.Controls.Add(Me.bt300)
        Me.Controls.Add(Me.bt150)
        Me.Controls.Add(Me.tb충전)
        Me.Controls.Add(Me.tb합계)
        Me.Controls.Add(Me.tb기존)
        Me.Controls.Add(Me.lb합계)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb기존)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt적용)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eTAX_Charge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eTAX_Charge"
        CType(Me.up배수, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lb기존 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb합계 As System.Windows.Forms.Label
    Friend WithEvents tb기존 As System.Windows.Forms.TextBox
    Friend WithEvents tb합계 As System.Windows.Forms.TextBox
    Friend WithEvents tb충전 As System.Windows.Forms.TextBox
    Friend WithEvents bt150 As System.Windows.Forms.Button
    Friend WithEvents bt300 As System.Windows.Forms.Button
    Friend WithEvents bt650 As System.Windows.Forms.Button
    Friend WithEvents bt215 As System.Windows.Forms.Button
    Friend WithEvents bt385 As System.Windows.Forms.Button
    Friend WithEvents bt830 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents up배수 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tb비고 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ck서비스기록 As System.Windows.Forms.CheckBox
End Class
