<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmChkPrtReciept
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmChkPrtReciept))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btPrint = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.cbPrtKeep = New System.Windows.Forms.CheckBox
        Me.cbprtMemo = New System.Windows.Forms.CheckBox
        Me.LinkEditMemo = New System.Windows.Forms.LinkLabel
        Me.cbprtMemo2 = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(140, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Print Reciept after save ?"
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.btPrint.ForeColor = System.Drawing.Color.White
        Me.btPrint.Location = New System.Drawing.Point(128, 75)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(75, 41)
        Me.btPrint.TabIndex = 1
        Me.btPrint.Text = "Print"
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'btCancel
        '
        Me.btCancel.BackColor = System.Drawing.Color.SteelBlue
        Me.btCancel.ForeColor = System.Drawing.Color.White
        Me.btCancel.Location = New System.Drawing.Point(205, 75)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(75, 41)
        Me.btCancel.TabIndex = 2
        Me.btCancel.Text = "Cancel"
        Me.btCancel.UseVisualStyleBackColor = False
        '
        'cbPrtKeep
        '
        Me.cbPrtKeep.AutoSize = True
        Me.cbPrtKeep.Location = New System.Drawing.Point(195, 42)
        Me.cbPrtKeep.Name = "cbPrtKeep"
        Me.cbPrtKeep.Size = New System.Drawing.Size(88, 16)
        Me.cbPrtKeep.TabIndex = 4
        Me.cbPrtKeep.Text = "Keep Status"
        Me.cbPrtKeep.UseVisualStyleBackColor = True
        '
        'cbprtMemo
        '
        Me.cbprtMemo.AutoSize = True
        Me.cbprtMemo.Location = New System.Drawing.Point(11, 72)
        Me.cbprtMemo.Name = "cbprtMemo"
        Me.cbprtMemo.Size = New System.Drawing.Size(94, 16)
        Me.cbprtMemo.TabIndex = 5
        Me.cbprtMemo.Text = "Print ค่าบริการ"
        Me.cbprtMemo.UseVisualStyleBackColor = True
        '
        'LinkEditMemo
        '
        Me.LinkEditMemo.AutoSize = True
        Me.LinkEditMemo.Location = New System.Drawing.Point(27, 105)
        Me.LinkEditMemo.Name = "LinkEditMemo"
        Me.LinkEditMemo.Size = New System.Drawing.Size(69, 12)
        Me.LinkEditMemo.TabIndex = 6
        Me.LinkEditMemo.TabStop = True
        Me.LinkEditMemo.Text = "Mini Memo"
        '
        'cbprtMemo2
        '
        Me.cbprtMemo2.AutoSize = True
        Me.cbprtMemo2.Location = New System.Drawing.Point(11, 88)
        Me.cbprtMemo2.Name = "cbprtMemo2"
        Me.cbprtMemo2.Size = New System.Drawing.Size(94, 16)
        Me.cbprtMemo2.TabIndex = 24
        Me.cbprtMemo2.Text = "Print Mini Memo"
        Me.cbprtMemo2.UseVisualStyleBackColor = True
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
        'fmChkPrtReciept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(308, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbprtMemo2)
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
        Me.Name = "fmChkPrtReciept"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Comfirm"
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
    Friend WithEvents cbprtMemo2 As System.Windows.Forms.CheckBox
End Class
