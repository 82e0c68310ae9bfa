Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AskMuiltiSaup
	Inherits System.Windows.Forms.Form

	'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Windows Form 디자이너에 필요합니다.
	Private components As System.ComponentModel.IContainer
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents cb복수공급자선택 As System.Windows.Forms.ComboBox
    Friend WithEvents lb복수공급자선택 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.cb복수공급자선택 = New System.Windows.Forms.ComboBox()
        Me.lb복수공급자선택 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(55, 85)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 2
        Me.bt확인.Text = ""
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(143, 85)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 3
        Me.bt취소.Text = ""
        '
        'cb복수공급자선택
        '
        Me.cb복수공급자선택.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb복수공급자선택.Location = New System.Drawing.Point(35, 40)
        Me.cb복수공급자선택.MaxDropDownItems = 100
        Me.cb복수공급자선택.Name = "cb복수공급자선택"
        Me.cb복수공급자선택.Size = New System.Drawing.Size(214, 20)
        Me.cb복수공급자선택.TabIndex = 181
        '
        'lb복수공급자선택
        '
        Me.lb복수공급자선택.AutoSize = True
        Me.lb복수공급자선택.ForeColor = System.Drawing.Color.Black
        Me.lb복수공급자선택.Location = New System.Drawing.Point(3, 11)
        Me.lb복수공급자선택.Name = "lb복수공급자선택"
        Me.lb복수공급자선택.Size = New System.Drawing.Size(181, 12)
        Me.lb복수공급자선택.TabIndex = 182
        Me.lb복수공급자선택.Text = ""
        '
        'AskMuiltiSaup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(275, 147)
        Me.Controls.Add(Me.lb복수공급자선택)
        Me.Controls.Add(Me.cb복수공급자선택)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AskMuiltiSaup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
