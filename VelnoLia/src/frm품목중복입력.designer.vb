<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm품목중복입력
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
    '코드 편집기에서는 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.rd중복입력함 = New System.Windows.Forms.RadioButton
        Me.rd입력취소 = New System.Windows.Forms.RadioButton
        Me.rd중복입력묻지않기 = New System.Windows.Forms.RadioButton
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lb라인 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(41, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "<품목 코드 또는 명칭중복입력방지옵션>"
        '
        'rd중복입력함
        '
        Me.rd중복입력함.AutoSize = True
        Me.rd중복입력함.Checked = True
        Me.rd중복입력함.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd중복입력함.Location = New System.Drawing.Point(43, 82)
        Me.rd중복입력함.Name = "rd중복입력함"
        Me.rd중복입력함.Size = New System.Drawing.Size(180, 19)
        Me.rd중복입력함.TabIndex = 1
        Me.rd중복입력함.TabStop = True
        Me.rd중복입력함.Text = "중복품목 입력창 뛰우지않음"
        Me.rd중복입력함.UseVisualStyleBackColor = True
        '
        'rd입력취소
        '
        Me.rd입력취소.AutoSize = True
        Me.rd입력취소.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd입력취소.Location = New System.Drawing.Point(43, 117)
        Me.rd입력취소.Name = "rd입력취소"
        Me.rd입력취소.Size = New System.Drawing.Size(188, 19)
        Me.rd입력취소.TabIndex = 2
        Me.rd입력취소.Text = "중복시 자동으로 입력 취소"
        Me.rd입력취소.UseVisualStyleBackColor = True
        '
        'rd중복입력묻지않기
        '
        Me.rd중복입력묻지않기.AutoSize = True
        Me.rd중복입력묻지않기.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd중복입력묻지않기.Location = New System.Drawing.Point(43, 152)
        Me.rd중복입력묻지않기.Name = "rd중복입력묻지않기"
        Me.rd중복입력묻지않기.Size = New System.Drawing.Size(272, 19)
        Me.rd중복입력묻지않기.TabIndex = 3
        Me.rd중복입력묻지않기.Text = "중복 상관없이 계속 입력 (기존모드)"
        Me.rd중복입력묻지않기.UseVisualStyleBackColor = True
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(138, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.bt확인.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt확인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt확인.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.bt확인.FlatAppearance.BorderSize = 0
        Me.bt확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt확인.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt확인.ForeColor = System.Drawing.Color.White
        Me.bt확인.Location = New System.Drawing.Point(128, 196)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(102, 40)
        Me.bt확인.TabIndex = 0
        Me.bt확인.Text = "확 인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'lb라인
        '
        Me.lb라인.AutoSize = True
        Me.lb라인.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb라인.Location = New System.Drawing.Point(41, 47)
        Me.lb라인.Name = "lb라인"
        Me.lb라인.Size = New System.Drawing.Size(45, 17)
        Me.lb라인.TabIndex = 173
        Me.lb라인.Text = "|-------"
        '
        'Timer1
        '
        '
        'frm품목중복입력
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 261)
        Me.Controls.Add(Me.lb라인)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.rd중복입력묻지않기)
        Me.Controls.Add(Me.rd입력취소)
        Me.Controls.Add(Me.rd중복입력함)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm품목중복입력"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목 중복입력 처리방식 선택"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rd중복입력함 As System.Windows.Forms.RadioButton
    Friend WithEvents rd입력취소 As System.Windows.Forms.RadioButton
    Friend WithEvents rd중복입력묻지않기 As System.Windows.Forms.RadioButton
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents lb라인 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
