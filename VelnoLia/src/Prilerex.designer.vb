<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Prilerex
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents lb분류 As System.Windows.Forms.Label
    Friend WithEvents lb수량 As System.Windows.Forms.Label
    Friend WithEvents lb가로 As System.Windows.Forms.Label
    Friend WithEvents lb세로 As System.Windows.Forms.Label
    Friend WithEvents tb가로 As System.Windows.Forms.TextBox
    Friend WithEvents tb수량 As System.Windows.Forms.TextBox
    Friend WithEvents tb세로 As System.Windows.Forms.TextBox
    Friend WithEvents cb분류 As System.Windows.Forms.ComboBox
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb가로세로단위 As System.Windows.Forms.ComboBox
    Friend WithEvents cb반올림 As System.Windows.Forms.ComboBox
    Friend WithEvents cb수량적용전후 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb소수이하처리 As System.Windows.Forms.ComboBox
    Friend WithEvents lb목재수량 As System.Windows.Forms.Label
    Friend WithEvents tb목재수량 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tb가로 = New System.Windows.Forms.TextBox
        Me.tb수량 = New System.Windows.Forms.TextBox
        Me.tb세로 = New System.Windows.Forms.TextBox
        Me.cb분류 = New System.Windows.Forms.ComboBox
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.lb분류 = New System.Windows.Forms.Label
        Me.lb수량 = New System.Windows.Forms.Label
        Me.lb가로 = New System.Windows.Forms.Label
        Me.lb세로 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb가로세로단위 = New System.Windows.Forms.ComboBox
        Me.cb반올림 = New System.Windows.Forms.ComboBox
        Me.cb수량적용전후 = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cb소수이하처리 = New System.Windows.Forms.ComboBox
        Me.lb목재수량 = New System.Windows.Forms.Label
        Me.tb목재수량 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb가로
        '
        Me.tb가로.Location = New System.Drawing.Point(61, 40)
        Me.tb가로.Name = "tb가로"
        Me.tb가로.Size = New System.Drawing.Size(100, 21)
        Me.tb가로.TabIndex = 0
        Me.tb가로.Text = "1000"
        '
        'tb수량
        '
        Me.tb수량.Location = New System.Drawing.Point(247, 40)
        Me.tb수량.Name = "tb수량"
        Me.tb수량.Size = New System.Drawing.Size(100, 21)
        Me.tb수량.TabIndex = 2
        Me.tb수량.Text = "10"
        '
        'tb세로
        '
        Me.tb세로.Location = New System.Drawing.Point(61, 72)
        Me.tb세로.Name = "tb세로"
        Me.tb세로.Size = New System.Drawing.Size(100, 21)
        Me.tb세로.TabIndex = 1
        Me.tb세로.Text = "2000"
        '
        'cb분류
        '
        Me.cb분류.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb분류.Location = New System.Drawing.Point(247, 72)
        Me.cb분류.Name = "cb분류"
        Me.cb분류.Size = New System.Drawing.Size(152, 20)
        Me.cb분류.TabIndex = 3
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(418, 8)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(112, 40)
        Me.bt확인.TabIndex = 4
        Me.bt확인.Text = "확인(F12)"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(418, 56)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 5
        Me.bt취소.Text = "취소(ESC)"
        '
        'lb분류
        '
        Me.lb분류.AutoSize = True
        Me.lb분류.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb분류.Location = New System.Drawing.Point(8, 8)
        Me.lb분류.Name = "lb분류"
        Me.lb분류.Size = New System.Drawing.Size(42, 16)
        Me.lb분류.TabIndex = 6
        Me.lb분류.Text = "분류"
        '
        'lb수량
        '
        Me.lb수량.Location = New System.Drawing.Point(184, 44)
        Me.lb수량.Name = "lb수량"
        Me.lb수량.Size = New System.Drawing.Size(59, 12)
        Me.lb수량.TabIndex = 7
        Me.lb수량.Text = "수  량"
        Me.lb수량.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lb가로
        '
        Me.lb가로.Location = New System.Drawing.Point(11, 44)
        Me.lb가로.Name = "lb가로"
        Me.lb가로.Size = New System.Drawing.Size(45, 12)
        Me.lb가로.TabIndex = 8
        Me.lb가로.Text = "가  로"
        Me.lb가로.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb세로
        '
        Me.lb세로.Location = New System.Drawing.Point(11, 76)
        Me.lb세로.Name = "lb세로"
        Me.lb세로.Size = New System.Drawing.Size(45, 12)
        Me.lb세로.TabIndex = 9
        Me.lb세로.Text = "세  로"
        Me.lb세로.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 114)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "가로세로단위"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb가로세로단위
        '
        Me.cb가로세로단위.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb가로세로단위.Location = New System.Drawing.Point(61, 141)
        Me.cb가로세로단위.Name = "cb가로세로단위"
        Me.cb가로세로단위.Size = New System.Drawing.Size(100, 20)
        Me.cb가로세로단위.TabIndex = 11
        Me.cb가로세로단위.TabStop = False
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
        Me.GroupBox1.Location = New System.Drawing.Point(247, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 90)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "수량 올림처리"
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
        'lb목재수량
        '
        Me.lb목재수량.Location = New System.Drawing.Point(184, 76)
        Me.lb목재수량.Name = "lb목재수량"
        Me.lb목재수량.Size = New System.Drawing.Size(59, 12)
        Me.lb목재수량.TabIndex = 16
        Me.lb목재수량.Text = "목재수량"
        Me.lb목재수량.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'tb목재수량
        '
        Me.tb목재수량.Location = New System.Drawing.Point(247, 72)
        Me.tb목재수량.Name = "tb목재수량"
        Me.tb목재수량.Size = New System.Drawing.Size(100, 21)
        Me.tb목재수량.TabIndex = 15
        '
        'Prilerex
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(542, 204)
        Me.Controls.Add(Me.lb목재수량)
        Me.Controls.Add(Me.tb목재수량)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cb가로세로단위)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb세로)
        Me.Controls.Add(Me.lb가로)
        Me.Controls.Add(Me.lb수량)
        Me.Controls.Add(Me.lb분류)
        Me.Controls.Add(Me.tb세로)
        Me.Controls.Add(Me.tb수량)
        Me.Controls.Add(Me.tb가로)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.cb분류)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Prilerex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prilerex 계산"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
