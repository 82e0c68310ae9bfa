<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmInfo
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
        If lsIsRef Then Exit Sub
        Me.btClose = New crystalButton
        Me.btCancle = New crystalButton
        Me.btSave = New crystalButton
        Me.SuspendLayout()
        '
        'btClose
        '
        Me.btClose.AlignCenter = True
        Me.btClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btClose.BackColor = System.Drawing.Color.White
        Me.btClose.BKColor = System.Drawing.Color.White
        Me.btClose.BorderColor = System.Drawing.Color.DarkBlue
        Me.btClose.BottomGreadientColor = System.Drawing.Color.DarkGray
        Me.btClose.CaptionText = "ปิดหน้าจอ"
        Me.btClose.CaptionTextBottom = "Esc"
        Me.btClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btClose.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btClose.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btClose.HColor = System.Drawing.Color.DodgerBlue
        Me.btClose.Location = New System.Drawing.Point(300, 384)
        Me.btClose.Name = "btClose"
        Me.btClose.PlaySound = False
        Me.btClose.RoundButton = True
        Me.btClose.Size = New System.Drawing.Size(161, 40)
        Me.btClose.SoundFile = ""
        Me.btClose.TabIndex = 314
        Me.btClose.TabStop = False
        Me.btClose.TopGradientColor = System.Drawing.Color.White
        Me.btClose.Value = ""
        Me.btClose.Visible = False
        '
        'btCancle
        '
        Me.btCancle.AlignCenter = True
        Me.btCancle.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btCancle.BackColor = System.Drawing.Color.White
        Me.btCancle.BKColor = System.Drawing.Color.White
        Me.btCancle.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCancle.BottomGreadientColor = System.Drawing.Color.DarkGray
        Me.btCancle.CaptionText = "ยกเลิก"
        Me.btCancle.CaptionTextBottom = "Esc"
        Me.btCancle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancle.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancle.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btCancle.HColor = System.Drawing.Color.DodgerBlue
        Me.btCancle.Location = New System.Drawing.Point(381, 384)
        Me.btCancle.Name = "btCancle"
        Me.btCancle.PlaySound = False
        Me.btCancle.RoundButton = True
        Me.btCancle.Size = New System.Drawing.Size(91, 40)
        Me.btCancle.SoundFile = ""
        Me.btCancle.TabIndex = 14
        Me.btCancle.TabStop = False
        Me.btCancle.TopGradientColor = System.Drawing.Color.White
        Me.btCancle.Value = ""
        '
        'btSave
        '
        Me.btSave.AlignCenter = True
        Me.btSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btSave.BackColor = System.Drawing.Color.White
        Me.btSave.BKColor = System.Drawing.Color.White
        Me.btSave.BorderColor = System.Drawing.Color.DarkBlue
        Me.btSave.BottomGreadientColor = System.Drawing.Color.DarkGray
        Me.btSave.CaptionText = "บันทึก"
        Me.btSave.CaptionTextBottom = "F3"
        Me.btSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btSave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSave.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btSave.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btSave.HColor = System.Drawing.Color.DodgerBlue
        Me.btSave.Location = New System.Drawing.Point(288, 384)
        Me.btSave.Name = "btSave"
        Me.btSave.PlaySound = False
        Me.btSave.RoundButton = True
        Me.btSave.Size = New System.Drawing.Size(91, 40)
        Me.btSave.SoundFile = ""
        Me.btSave.TabIndex = 13
        Me.btSave.TabStop = False
        Me.btSave.TopGradientColor = System.Drawing.Color.White
        Me.btSave.Value = ""
        '
        'fmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 436)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btCancle)
        Me.Controls.Add(Me.btSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btCancle As crystalButton
    Friend WithEvents btSave As crystalButton
    Friend WithEvents btClose As crystalButton
End Class
