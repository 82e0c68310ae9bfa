<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm선입선출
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
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lbTIME = New System.Windows.Forms.Label
        Me.lbPer = New System.Windows.Forms.Label
        Me.PBar1 = New System.Windows.Forms.ProgressBar
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt실행 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.lb안내 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbTIME
        '
        Me.lbTIME.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbTIME.Location = New System.Drawing.Point(331, 97)
        Me.lbTIME.Name = "lbTIME"
        Me.lbTIME.Size = New System.Drawing.Size(56, 17)
        Me.lbTIME.TabIndex = 43
        Me.lbTIME.Text = "00:00:00"
        Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lbPer
        '
        Me.lbPer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbPer.BackColor = System.Drawing.Color.Transparent
        Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbPer.Location = New System.Drawing.Point(299, 125)
        Me.lbPer.Name = "lbPer"
        Me.lbPer.Size = New System.Drawing.Size(88, 16)
        Me.lbPer.TabIndex = 41
        Me.lbPer.Text = "0.0%"
        Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PBar1
        '
        Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PBar1.Location = New System.Drawing.Point(3, 141)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Size = New System.Drawing.Size(384, 23)
        Me.PBar1.TabIndex = 40
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(291, 54)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 39
        Me.bt취소.Text = "중단(Esc)"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt실행
        '
        Me.bt실행.BackColor = System.Drawing.Color.Transparent
        Me.bt실행.Location = New System.Drawing.Point(291, 6)
        Me.bt실행.Name = "bt실행"
        Me.bt실행.Size = New System.Drawing.Size(96, 40)
        Me.bt실행.TabIndex = 38
        Me.bt실행.Text = "적용"
        Me.bt실행.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Control
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(3, 6)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(272, 112)
        Me.ListBox1.TabIndex = 44
        '
        'lb안내
        '
        Me.lb안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb안내.BackColor = System.Drawing.Color.Transparent
        Me.lb안내.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb안내.Location = New System.Drawing.Point(5, 124)
        Me.lb안내.Name = "lb안내"
        Me.lb안내.Size = New System.Drawing.Size(88, 16)
        Me.lb안내.TabIndex = 45
        Me.lb안내.Text = "진행안내:"
        '
        'frm선입선출
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 168)
        Me.Controls.Add(Me.lb안내)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.lbTIME)
        Me.Controls.Add(Me.lbPer)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt실행)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm선입선출"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "선입선출"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt실행 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lb안내 As System.Windows.Forms.Label
End Class
