<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EQ_ITEM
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

    Friend WithEvents tb규격 As System.Windows.Forms.TextBox
    Friend WithEvents tb품명 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents bt중복등록 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '다음 프로시저는 Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tb규격 = New System.Windows.Forms.TextBox
        Me.tb품명 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.bt중복등록 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb규격
        '
        Me.tb규격.Location = New System.Drawing.Point(64, 56)
        Me.tb규격.Name = "tb규격"
        Me.tb규격.Size = New System.Drawing.Size(268, 21)
        Me.tb규격.TabIndex = 2
        Me.tb규격.Text = ""
        '
        'tb품명
        '
        Me.tb품명.Location = New System.Drawing.Point(64, 24)
        Me.tb품명.Name = "tb품명"
        Me.tb품명.Size = New System.Drawing.Size(268, 21)
        Me.tb품명.TabIndex = 1
        Me.tb품명.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "규격"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "품명"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ListBox1
        '
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(8, 112)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(352, 208)
        Me.ListBox1.TabIndex = 20
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(376, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 40)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "중복 찾기"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(376, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 40)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "취소"
        '
        'bt중복등록
        '
        Me.bt중복등록.Location = New System.Drawing.Point(376, 64)
        Me.bt중복등록.Name = "bt중복등록"
        Me.bt중복등록.Size = New System.Drawing.Size(96, 40)
        Me.bt중복등록.TabIndex = 4
        Me.bt중복등록.Text = "적용"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tb규격)
        Me.GroupBox1.Controls.Add(Me.tb품명)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 96)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "규격 입력"
        '
        'EQ_ITEM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(488, 334)
        Me.Controls.Add(Me.bt중복등록)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "EQ_ITEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "규격추가"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
