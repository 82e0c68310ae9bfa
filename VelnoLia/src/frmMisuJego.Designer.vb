<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMisuJego
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents tmBar As System.Windows.Forms.Timer
    Friend WithEvents lbTIME As System.Windows.Forms.Label
    Friend WithEvents lbPer As System.Windows.Forms.Label
    Friend WithEvents lst작업 As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(7176) Then
            Me.components = New System.ComponentModel.Container
            Me.bt취소 = New System.Windows.Forms.Button
            Me.lst작업 = New System.Windows.Forms.ListBox
            Me.PBar1 = New System.Windows.Forms.ProgressBar
            Me.tmBar = New System.Windows.Forms.Timer(Me.components)
            Me.lbTIME = New System.Windows.Forms.Label
            Me.lbPer = New System.Windows.Forms.Label
            Me.SuspendLayout()
            '
            'bt취소
            '
            Me.bt취소.BackColor = System.Drawing.Color.Transparent
            Me.bt취소.Location = New System.Drawing.Point(232, 8)
            Me.bt취소.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318506)
            Me.bt취소.Size = New System.Drawing.Size(80, 32)
            Me.bt취소.TabIndex = 38
            Me.bt취소.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318518)
            '
            'lst작업
            '
            Me.lst작업.BackColor = System.Drawing.SystemColors.Control
            Me.lst작업.ItemHeight = 12
            Me.lst작업.Location = New System.Drawing.Point(8, 8)
            Me.lst작업.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318534)
            Me.lst작업.Size = New System.Drawing.Size(208, 40)
            Me.lst작업.TabIndex = 44
            Me.lst작업.Visible = False
            '
            'PBar1
            '
            Me.PBar1.Location = New System.Drawing.Point(8, 72)
            Me.PBar1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318548)
            Me.PBar1.Size = New System.Drawing.Size(304, 23)
            Me.PBar1.TabIndex = 42
            '
            'tmBar
            '
            Me.tmBar.Interval = 300
            '
            'lbTIME
            '
            Me.lbTIME.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318562), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lbTIME.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.lbTIME.Location = New System.Drawing.Point(8, 48)
            Me.lbTIME.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318572)
            Me.lbTIME.Size = New System.Drawing.Size(72, 17)
            Me.lbTIME.TabIndex = 47
            Me.lbTIME.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318588)
            Me.lbTIME.TextAlign = System.Drawing.ContentAlignment.BottomRight
            '
            'lbPer
            '
            Me.lbPer.BackColor = System.Drawing.Color.Transparent
            Me.lbPer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.lbPer.Location = New System.Drawing.Point(232, 56)
            Me.lbPer.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318610)
            Me.lbPer.Size = New System.Drawing.Size(80, 16)
            Me.lbPer.TabIndex = 43
            Me.lbPer.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318624)
            Me.lbPer.TextAlign = System.Drawing.ContentAlignment.TopRight
            '
            'frmMisuJego
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.ClientSize = New System.Drawing.Size(320, 102)
            Me.Controls.Add(Me.bt취소)
            Me.Controls.Add(Me.lst작업)
            Me.Controls.Add(Me.PBar1)
            Me.Controls.Add(Me.lbTIME)
            Me.Controls.Add(Me.lbPer)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318632)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(1318658)
            Me.ResumeLayout(False)

        End If
    End Sub

End Class
