<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestMenuStrip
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.판매회계PToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.거래명세표입력ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.고객관리GToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.현금매출ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.회계전표입력ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.현금매입ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.판매회계PToolStripMenuItem, Me.고객관리GToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(549, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        '판매회계PToolStripMenuItem
        '
        Me.판매회계PToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.거래명세표입력ToolStripMenuItem, Me.ToolStripSeparator1, Me.회계전표입력ToolStripMenuItem})
        Me.판매회계PToolStripMenuItem.Name = "판매회계PToolStripMenuItem"
        Me.판매회계PToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.판매회계PToolStripMenuItem.Text = "판매회계(&P)"
        '
        '거래명세표입력ToolStripMenuItem
        '
        Me.거래명세표입력ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.현금매출ToolStripMenuItem, Me.현금매입ToolStripMenuItem})
        Me.거래명세표입력ToolStripMenuItem.Name = "거래명세표입력ToolStripMenuItem"
        Me.거래명세표입력ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.거래명세표입력ToolStripMenuItem.Text = "거래명세표 입력(&D)"
        '
        '고객관리GToolStripMenuItem
        '
        Me.고객관리GToolStripMenuItem.Name = "고객관리GToolStripMenuItem"
        Me.고객관리GToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.고객관리GToolStripMenuItem.Text = "고객관리(&G)"
        '
        '현금매출ToolStripMenuItem
        '
        Me.현금매출ToolStripMenuItem.Name = "현금매출ToolStripMenuItem"
        Me.현금매출ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.현금매출ToolStripMenuItem.Text = "매출관리"
        '
        '회계전표입력ToolStripMenuItem
        '
        Me.회계전표입력ToolStripMenuItem.Name = "회계전표입력ToolStripMenuItem"
        Me.회계전표입력ToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.회계전표입력ToolStripMenuItem.Text = "회계전표 입력(&C)"
        '
        '현금매입ToolStripMenuItem
        '
        Me.현금매입ToolStripMenuItem.Name = "현금매입ToolStripMenuItem"
        Me.현금매입ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.현금매입ToolStripMenuItem.Text = "현금매입"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(165, 6)
        '
        'TestMenuStrip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 448)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "TestMenuStrip"
        Me.Text = "TestMenuStrip"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 판매회계PToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 거래명세표입력ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 고객관리GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 현금매출ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 회계전표입력ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 현금매입ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
