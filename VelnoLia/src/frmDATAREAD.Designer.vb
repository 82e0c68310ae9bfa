Partial Class frmDATAREAD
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

	Friend WithEvents lb메시지 As System.Windows.Forms.Label
	Friend WithEvents tb1 As System.Windows.Forms.TextBox
	Friend WithEvents tb2 As System.Windows.Forms.TextBox
	Friend WithEvents bt확인 As System.Windows.Forms.Button
	Friend WithEvents bt취소 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
	'Windows Form 디자이너를 사용하여 수정하십시오.  
	'코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lb메시지 = New System.Windows.Forms.Label
		Me.tb1 = New System.Windows.Forms.TextBox
		Me.tb2 = New System.Windows.Forms.TextBox
		Me.bt확인 = New System.Windows.Forms.Button
		Me.bt취소 = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lb메시지
		'
		Me.lb메시지.ForeColor = System.Drawing.Color.Blue
		Me.lb메시지.Location = New System.Drawing.Point(8, 8)
		Me.lb메시지.Name = "lb메시지"
		Me.lb메시지.Size = New System.Drawing.Size(312, 18)
		Me.lb메시지.TabIndex = 10
		Me.lb메시지.Text = "변환할 지역을 입력하십시요,빈칸인 경우는 변환을 하지 않습니다."
		Me.lb메시지.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'tb1
		'
		Me.tb1.Location = New System.Drawing.Point(8, 40)
		Me.tb1.Name = "tb1"
		Me.tb1.Size = New System.Drawing.Size(136, 21)
		Me.tb1.TabIndex = 0
		Me.tb1.Text = ""
		'
		'tb2
		'
		Me.tb2.Location = New System.Drawing.Point(184, 40)
		Me.tb2.Name = "tb2"
		Me.tb2.Size = New System.Drawing.Size(136, 21)
		Me.tb2.TabIndex = 1
		Me.tb2.Text = ""
		'
		'bt확인
		'
		Me.bt확인.Location = New System.Drawing.Point(80, 72)
		Me.bt확인.Name = "bt확인"
		Me.bt확인.Size = New System.Drawing.Size(88, 40)
		Me.bt확인.TabIndex = 2
		Me.bt확인.Text = "확인"
		'
		'bt취소
		'
		Me.bt취소.Location = New System.Drawing.Point(168, 72)
		Me.bt취소.Name = "bt취소"
		Me.bt취소.Size = New System.Drawing.Size(88, 40)
		Me.bt취소.TabIndex = 3
		Me.bt취소.Text = "취소"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(152, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(20, 17)
		Me.Label1.TabIndex = 5
		Me.Label1.Text = "↔"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
		'
		'frmDATAREAD
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(328, 117)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.bt취소)
		Me.Controls.Add(Me.bt확인)
		Me.Controls.Add(Me.tb2)
		Me.Controls.Add(Me.tb1)
		Me.Controls.Add(Me.lb메시지)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDATAREAD"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Dr.Net기타정보변환"
		Me.ResumeLayout(False)

	End Sub

End Class
