<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanlaBex
    Inherits System.Windows.Forms.Form

    'Form은 오버라이드된 Dispose를 사용하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If Not ocx Then Exit Sub
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rd수신 = New System.Windows.Forms.RadioButton
        Me.rd발신 = New System.Windows.Forms.RadioButton
        Me.rd공란 = New System.Windows.Forms.RadioButton
        Me.bt청구 = New System.Windows.Forms.Button
        Me.bt수신 = New System.Windows.Forms.Button
        Me.bt발신 = New System.Windows.Forms.Button
        Me.tb수신 = New System.Windows.Forms.TextBox
        Me.tb발신 = New System.Windows.Forms.TextBox
        Me.tb청구 = New System.Windows.Forms.TextBox
        Me.ck최근발신 = New System.Windows.Forms.CheckBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.gb계정선택 = New System.Windows.Forms.GroupBox
        Me.rd현금매출 = New System.Windows.Forms.RadioButton
        Me.rd외상매출 = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.gb계정선택.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rd수신)
        Me.GroupBox1.Controls.Add(Me.rd발신)
        Me.GroupBox1.Controls.Add(Me.rd공란)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 50)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "우수거래처 여부"
        '
        'rd수신
        '
        Me.rd수신.AutoSize = True
        Me.rd수신.Location = New System.Drawing.Point(153, 20)
        Me.rd수신.Name = "rd수신"
        Me.rd수신.Size = New System.Drawing.Size(47, 16)
        Me.rd수신.TabIndex = 2
        Me.rd수신.TabStop = True
        Me.rd수신.Text = "입금"
        Me.rd수신.UseVisualStyleBackColor = True
        '
        'rd발신
        '
        Me.rd발신.AutoSize = True
        Me.rd발신.Location = New System.Drawing.Point(88, 20)
        Me.rd발신.Name = "rd발신"
        Me.rd발신.Size = New System.Drawing.Size(47, 16)
        Me.rd발신.TabIndex = 1
        Me.rd발신.TabStop = True
        Me.rd발신.Text = "판매"
        Me.rd발신.UseVisualStyleBackColor = True
        '
        'rd공란
        '
        Me.rd공란.AutoSize = True
        Me.rd공란.Checked = True
        Me.rd공란.Location = New System.Drawing.Point(16, 20)
        Me.rd공란.Name = "rd공란"
        Me.rd공란.Size = New System.Drawing.Size(47, 16)
        Me.rd공란.TabIndex = 0
        Me.rd공란.TabStop = True
        Me.rd공란.Text = "공란"
        Me.rd공란.UseVisualStyleBackColor = True
        '
        'bt청구
        '
        Me.bt청구.BackColor = System.Drawing.Color.Transparent
        Me.bt청구.Location = New System.Drawing.Point(12, 195)
        Me.bt청구.Name = "bt청구"
        Me.bt청구.Size = New System.Drawing.Size(45, 27)
        Me.bt청구.TabIndex = 21
        Me.bt청구.Text = "청구"
        Me.bt청구.UseVisualStyleBackColor = False
        '
        'bt수신
        '
        Me.bt수신.BackColor = System.Drawing.Color.Transparent
        Me.bt수신.Location = New System.Drawing.Point(12, 165)
        Me.bt수신.Name = "bt수신"
        Me.bt수신.Size = New System.Drawing.Size(45, 27)
        Me.bt수신.TabIndex = 20
        Me.bt수신.Text = "수신"
        Me.bt수신.UseVisualStyleBackColor = False
        '
        'bt발신
        '
        Me.bt발신.BackColor = System.Drawing.Color.Transparent
        Me.bt발신.Location = New System.Drawing.Point(12, 134)
        Me.bt발신.Name = "bt발신"
        Me.bt발신.Size = New System.Drawing.Size(45, 27)
        Me.bt발신.TabIndex = 19
        Me.bt발신.Text = "발신"
        Me.bt발신.UseVisualStyleBackColor = False
        '
        'tb수신
        '
        Me.tb수신.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb수신.Location = New System.Drawing.Point(61, 167)
        Me.tb수신.Name = "tb수신"
        Me.tb수신.Size = New System.Drawing.Size(189, 21)
        Me.tb수신.TabIndex = 1
        '
        'tb발신
        '
        Me.tb발신.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb발신.Location = New System.Drawing.Point(61, 136)
        Me.tb발신.Name = "tb발신"
        Me.tb발신.Size = New System.Drawing.Size(189, 21)
        Me.tb발신.TabIndex = 0
        '
        'tb청구
        '
        Me.tb청구.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb청구.Location = New System.Drawing.Point(61, 198)
        Me.tb청구.Name = "tb청구"
        Me.tb청구.Size = New System.Drawing.Size(189, 21)
        Me.tb청구.TabIndex = 2
        '
        'ck최근발신
        '
        Me.ck최근발신.AutoSize = True
        Me.ck최근발신.Location = New System.Drawing.Point(12, 248)
        Me.ck최근발신.Name = "ck최근발신"
        Me.ck최근발신.Size = New System.Drawing.Size(72, 16)
        Me.ck최근발신.TabIndex = 22
        Me.ck최근발신.Text = "최근발신"
        Me.ck최근발신.UseVisualStyleBackColor = True
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Location = New System.Drawing.Point(165, 230)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(84, 34)
        Me.bt확인.TabIndex = 3
        Me.bt확인.Text = "확인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'gb계정선택
        '
        Me.gb계정선택.Controls.Add(Me.rd현금매출)
        Me.gb계정선택.Controls.Add(Me.rd외상매출)
        Me.gb계정선택.Location = New System.Drawing.Point(12, 12)
        Me.gb계정선택.Name = "gb계정선택"
        Me.gb계정선택.Size = New System.Drawing.Size(238, 50)
        Me.gb계정선택.TabIndex = 23
        Me.gb계정선택.TabStop = False
        Me.gb계정선택.Text = "계정선택"
        '
        'rd현금매출
        '
        Me.rd현금매출.AutoSize = True
        Me.rd현금매출.Location = New System.Drawing.Point(119, 20)
        Me.rd현금매출.Name = "rd현금매출"
        Me.rd현금매출.Size = New System.Drawing.Size(71, 16)
        Me.rd현금매출.TabIndex = 2
        Me.rd현금매출.TabStop = True
        Me.rd현금매출.Text = "현금매출"
        Me.rd현금매출.UseVisualStyleBackColor = True
        '
        'rd외상매출
        '
        Me.rd외상매출.AutoSize = True
        Me.rd외상매출.Checked = True
        Me.rd외상매출.Location = New System.Drawing.Point(16, 20)
        Me.rd외상매출.Name = "rd외상매출"
        Me.rd외상매출.Size = New System.Drawing.Size(71, 16)
        Me.rd외상매출.TabIndex = 0
        Me.rd외상매출.TabStop = True
        Me.rd외상매출.Text = "외상매출"
        Me.rd외상매출.UseVisualStyleBackColor = True
        '
        'LanlaBex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(257, 274)
        Me.Controls.Add(Me.gb계정선택)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.ck최근발신)
        Me.Controls.Add(Me.bt청구)
        Me.Controls.Add(Me.bt수신)
        Me.Controls.Add(Me.bt발신)
        Me.Controls.Add(Me.tb수신)
        Me.Controls.Add(Me.tb발신)
        Me.Controls.Add(Me.tb청구)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanlaBex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처 우수운영자 설정"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb계정선택.ResumeLayout(False)
        Me.gb계정선택.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rd수신 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발신 As System.Windows.Forms.RadioButton
    Friend WithEvents rd공란 As System.Windows.Forms.RadioButton
    Friend WithEvents bt청구 As System.Windows.Forms.Button
    Friend WithEvents bt수신 As System.Windows.Forms.Button
    Friend WithEvents bt발신 As System.Windows.Forms.Button
    Friend WithEvents tb수신 As System.Windows.Forms.TextBox
    Friend WithEvents tb발신 As System.Windows.Forms.TextBox
    Friend WithEvents tb청구 As System.Windows.Forms.TextBox
    Friend WithEvents ck최근발신 As System.Windows.Forms.CheckBox
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents gb계정선택 As System.Windows.Forms.GroupBox
    Friend WithEvents rd현금매출 As System.Windows.Forms.RadioButton
    Friend WithEvents rd외상매출 As System.Windows.Forms.RadioButton
End Class
