Partial Class mySubEd

    ''' <summary>
    ''' The sub-editor's own controls: the text box that SetValue fills and GetValue reads, an OK
    ''' button that commits (ValueChanged, then CloseUp) and a cancel button that only closes up.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.oTextBox1 = New System.Windows.Forms.TextBox()
        Me.oButton1 = New System.Windows.Forms.Button()
        Me.oButton2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'oTextBox1
        '
        Me.oTextBox1.Location = New System.Drawing.Point(8, 8)
        Me.oTextBox1.Name = "oTextBox1"
        Me.oTextBox1.Size = New System.Drawing.Size(95, 21)
        Me.oTextBox1.TabIndex = 0
        '
        'oButton1
        '
        Me.oButton1.Location = New System.Drawing.Point(8, 40)
        Me.oButton1.Name = "oButton1"
        Me.oButton1.Size = New System.Drawing.Size(95, 25)
        Me.oButton1.TabIndex = 1
        Me.oButton1.Text = "확인"
        '
        'oButton2
        '
        Me.oButton2.Location = New System.Drawing.Point(8, 70)
        Me.oButton2.Name = "oButton2"
        Me.oButton2.Size = New System.Drawing.Size(95, 25)
        Me.oButton2.TabIndex = 2
        Me.oButton2.Text = "취소"
        '
        'mySubEd
        '
        Me.ClientSize = New System.Drawing.Size(111, 103)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Controls.Add(Me.oTextBox1)
        Me.Controls.Add(Me.oButton1)
        Me.Controls.Add(Me.oButton2)
        Me.Name = "mySubEd"
        Me.ResumeLayout(False)
        Me.PerformLayout()
        AddHandler Me.oButton1.Click, AddressOf Me.mySubEd_ValueChanged
        AddHandler Me.oButton2.Click, AddressOf Me.Click
        AddHandler Me.oTextBox1.TextChanged, AddressOf Me.mySubEd_TextChanged
    End Sub

End Class
