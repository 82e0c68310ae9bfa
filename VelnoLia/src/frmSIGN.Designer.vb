<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSIGN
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

    Friend WithEvents lb안내 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.
    'Windows Form 디자이너를 사용하여 코드를 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSIGN))
        Me.bt확인 = New System.Windows.Forms.Button
        Me.lb안내 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btPause = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt확인
        '
        Me.bt확인.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt확인.Location = New System.Drawing.Point(163, 86)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(104, 25)
        Me.bt확인.TabIndex = 0
        Me.bt확인.TabStop = False
        Me.bt확인.Text = "확    인"
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lb안내.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb안내.ForeColor = System.Drawing.Color.Blue
        Me.lb안내.Location = New System.Drawing.Point(8, 8)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(396, 73)
        Me.lb안내.TabIndex = 1
        Me.lb안내.Text = "전혀 사용하지 않아도 됩니다.??????"
        Me.lb안내.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btPause
        '
        Me.btPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPause.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPause.Image = CType(resources.GetObject("btPause.Image"), System.Drawing.Image)
        Me.btPause.Location = New System.Drawing.Point(379, 86)
        Me.btPause.Name = "btPause"
        Me.btPause.Size = New System.Drawing.Size(25, 25)
        Me.btPause.TabIndex = 2
        Me.btPause.TabStop = False
        '
        'frmSIGN
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(406, 123)
        Me.Controls.Add(Me.btPause)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.bt확인)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSIGN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "프로그램 사용 등록"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents btPause As System.Windows.Forms.Button
End Class
