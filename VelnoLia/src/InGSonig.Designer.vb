Option Strict Off
Option Explicit On

Partial Class InGSonig
	Inherits System.Windows.Forms.Form

	'Form이 자식 양식 목록을 포함하면 dispose하기 위해 Form의 Dispose를 재정의합니다.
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

	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt입력 = New System.Windows.Forms.Button
        Me.tb비고 = New System.Windows.Forms.TextBox
        Me.tb금액 = New System.Windows.Forms.TextBox
        Me.bt할인비고 = New System.Windows.Forms.Button
        Me.bt공급가액 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.Location = New System.Drawing.Point(127, 109)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(80, 32)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = "취소(ESC)"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt입력
        '
        Me.bt입력.BackColor = System.Drawing.Color.Transparent
        Me.bt입력.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt입력.Location = New System.Drawing.Point(31, 109)
        Me.bt입력.Name = "bt입력"
        Me.bt입력.Size = New System.Drawing.Size(72, 32)
        Me.bt입력.TabIndex = 2
        Me.bt입력.Text = "입력(&N)"
        Me.bt입력.UseVisualStyleBackColor = False
        '
        'tb비고
        '
        Me.tb비고.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb비고.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고.Location = New System.Drawing.Point(123, 61)
        Me.tb비고.Name = "tb비고"
        Me.tb비고.Size = New System.Drawing.Size(120, 22)
        Me.tb비고.TabIndex = 1
        '
        'tb금액
        '
        Me.tb금액.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb금액.Location = New System.Drawing.Point(123, 14)
        Me.tb금액.Name = "tb금액"
        Me.tb금액.Size = New System.Drawing.Size(120, 25)
        Me.tb금액.TabIndex = 0
        Me.tb금액.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt할인비고
        '
        Me.bt할인비고.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt할인비고.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt할인비고.Location = New System.Drawing.Point(7, 61)
        Me.bt할인비고.Name = "bt할인비고"
        Me.bt할인비고.Size = New System.Drawing.Size(110, 23)
        Me.bt할인비고.TabIndex = 99
        Me.bt할인비고.TabStop = False
        Me.bt할인비고.Text = "기    타"
        Me.bt할인비고.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt공급가액
        '
        Me.bt공급가액.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bt공급가액.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt공급가액.Location = New System.Drawing.Point(7, 14)
        Me.bt공급가액.Name = "bt공급가액"
        Me.bt공급가액.Size = New System.Drawing.Size(110, 23)
        Me.bt공급가액.TabIndex = 94
        Me.bt공급가액.TabStop = False
        Me.bt공급가액.Text = "소    나"
        Me.bt공급가액.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 158)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 12)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "해당금액을 3700번 소나[공급]계정으로 계산 합니다."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 12)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "어음착수금이면[비고]절취선이전에 어음번호입력"
        '
        'InGSonig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(249, 194)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt입력)
        Me.Controls.Add(Me.tb비고)
        Me.Controls.Add(Me.tb금액)
        Me.Controls.Add(Me.bt할인비고)
        Me.Controls.Add(Me.bt공급가액)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InGSonig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "소나"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

	Friend WithEvents bt취소 As System.Windows.Forms.Button
	Friend WithEvents bt입력 As System.Windows.Forms.Button
	Friend WithEvents tb비고 As System.Windows.Forms.TextBox
	Friend WithEvents tb금액 As System.Windows.Forms.TextBox
	Friend WithEvents bt할인비고 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents bt공급가액 As System.Windows.Forms.Button
End Class
