Partial Class JEJOinput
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

    Friend WithEvents tb제조수량 As System.Windows.Forms.TextBox
    Friend WithEvents ck소모전표발생 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb다중BOM As System.Windows.Forms.ComboBox
    Friend WithEvents bt더미 As System.Windows.Forms.Button

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    'Windows Form 디자이너는 코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tb제조수량 = New System.Windows.Forms.TextBox
        Me.ck소모전표발생 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt더미 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cb다중BOM = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'tb제조수량
        '
        Me.tb제조수량.Font = New System.Drawing.Font("현대하모니L", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb제조수량.Location = New System.Drawing.Point(64, 43)
        Me.tb제조수량.Name = "tb제조수량"
        Me.tb제조수량.Size = New System.Drawing.Size(160, 25)
        Me.tb제조수량.TabIndex = 1
        Me.tb제조수량.Text = ""
        Me.tb제조수량.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ck소모전표발생
        '
        Me.ck소모전표발생.Checked = True
        Me.ck소모전표발생.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck소모전표발생.Location = New System.Drawing.Point(64, 75)
        Me.ck소모전표발생.Name = "ck소모전표발생"
        Me.ck소모전표발생.Size = New System.Drawing.Size(176, 24)
        Me.ck소모전표발생.TabIndex = 1
        Me.ck소모전표발생.Text = "소모전표발행"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("현대하모니L", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "수 량"
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(144, 111)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(88, 40)
        Me.bt취소.TabIndex = 16
        Me.bt취소.Text = "취소(&C)"
        '
        'bt확인
        '
        Me.bt확인.Location = New System.Drawing.Point(56, 111)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(88, 40)
        Me.bt확인.TabIndex = 15
        Me.bt확인.Text = "확인(&Y)"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'bt더미
        '
        Me.bt더미.Location = New System.Drawing.Point(8, 81)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(48, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "bt더미"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Bom명칭:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cb다중BOM
        '
        Me.cb다중BOM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb다중BOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb다중BOM.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb다중BOM.ItemHeight = 12
        Me.cb다중BOM.Items.AddRange(New Object() {"", "1", "2", "3", "4"})
        Me.cb다중BOM.Location = New System.Drawing.Point(91, 12)
        Me.cb다중BOM.MaxDropDownItems = 30
        Me.cb다중BOM.Name = "cb다중BOM"
        Me.cb다중BOM.Size = New System.Drawing.Size(133, 20)
        Me.cb다중BOM.TabIndex = 109
        '
        'JEJOinput
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(272, 165)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cb다중BOM)
        Me.Controls.Add(Me.bt더미)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ck소모전표발생)
        Me.Controls.Add(Me.tb제조수량)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JEJOinput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "수량"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
