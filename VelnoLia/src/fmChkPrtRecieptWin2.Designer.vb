<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmChkPrtRecieptWin2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmChkPrtRecieptWin2))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btPrint = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cbPrtKeep = New System.Windows.Forms.CheckBox
        Me.cbprtMemo = New System.Windows.Forms.CheckBox
        Me.LinkEditMemo = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Gulim", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(140, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "영수증 출력을 합니다."
        '
        'btPrint
        '
        Me.btPrint.Location = New System.Drawing.Point(130, 83)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 35)
        Me.btPrint.TabIndex = 1
        Me.btPrint.Text = "출력(&Y)"
        Me.btPrint.UseVisualStyleBackColor = True
        '
        'btCancel
        '
        Me.btCancel.Location = New System.Drawing.Point(211, 83)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 35)
        Me.btCancel.TabIndex = 2
        Me.btCancel.Text = "취소(ESC)"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'cbPrtKeep
        '
        Me.cbPrtKeep.AutoSize = True
        Me.cbPrtKeep.Location = New System.Drawing.Point(12, 74)
        Me.cbPrtKeep.Name = "cbPrtKeep"
        Me.cbPrtKeep.Size = New System.Drawing.Size(88, 16)
        Me.cbPrtKeep.TabIndex = 4
        Me.cbPrtKeep.Text = "타입 저장"
        Me.cbPrtKeep.UseVisualStyleBackColor = True
        '
        'cbprtMemo
        '
        Me.cbprtMemo.AutoSize = True
        Me.cbprtMemo.Location = New System.Drawing.Point(12, 90)
        Me.cbprtMemo.Name = "cbprtMemo"
        Me.cbprtMemo.Size = New System.Drawing.Size(88, 16)
        Me.cbprtMemo.TabIndex = 5
        Me.cbprtMemo.Text = "메모 출력"
        Me.cbprtMemo.UseVisualStyleBackColor = True
        '
        'LinkEditMemo
        '
        Me.LinkEditMemo.AutoSize = True
        Me.LinkEditMemo.Location = New System.Drawing.Point(27, 106)
        Me.LinkEditMemo.Name = "LinkEditMemo"
        Me.LinkEditMemo.Size = New System.Drawing.Size(69, 12)
        Me.LinkEditMemo.TabIndex = 6
        Me.LinkEditMemo.TabStop = True
        Me.LinkEditMemo.Text = "메모 수정..."
        '
        'fmChkPrtRecieptWin2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 129)
        Me.Controls.Add(Me.LinkEditMemo)
        Me.Controls.Add(Me.cbprtMemo)
        Me.Controls.Add(Me.cbPrtKeep)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "fmChkPrtRecieptWin2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cbPrtKeep As System.Windows.Forms.CheckBox
    Friend WithEvents cbprtMemo As System.Windows.Forms.CheckBox
    Friend WithEvents LinkEditMemo As System.Windows.Forms.LinkLabel

End Class
