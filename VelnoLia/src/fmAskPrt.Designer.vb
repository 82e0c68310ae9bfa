<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskPrt
    Inherits Form_Gray3D

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmAskPrt))
        Me.pnMsg = New VelnoLia.ucPanelTitleV
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btPrint = New VelnoLia.crystalButton
        Me.btCancel = New VelnoLia.crystalButton
        Me.btPreview = New VelnoLia.crystalButton
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnMsg
        '
        Me.pnMsg.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Green
        Me.pnMsg.Location = New System.Drawing.Point(9, 6)
        Me.pnMsg.Name = "pnMsg"
        Me.pnMsg.Size = New System.Drawing.Size(322, 163)
        Me.pnMsg.TabIndex = 23
        Me.pnMsg.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnMsg.TitleFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnMsg.TitleHeight = 55
        Me.pnMsg.TitleText = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(28, 66)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 86)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'btPrint
        '
        Me.btPrint.AlignCenter = True
        Me.btPrint.BackColor = System.Drawing.Color.White
        Me.btPrint.BKColor = System.Drawing.Color.White
        Me.btPrint.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPrint.BottomGreadientColor = System.Drawing.Color.Gainsboro
        Me.btPrint.CaptionText = "สั่งพิมพ์ (F5)"
        Me.btPrint.CaptionTextBottom = ""
        Me.btPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPrint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrint.FontBottom = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPrint.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPrint.HColor = System.Drawing.Color.DodgerBlue
        Me.btPrint.Location = New System.Drawing.Point(152, 117)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.PlaySound = False
        Me.btPrint.RoundButton = True
        Me.btPrint.Size = New System.Drawing.Size(81, 38)
        Me.btPrint.SoundFile = "crystalButtonClick.MP3"
        Me.btPrint.TabIndex = 31
        Me.btPrint.TopGradientColor = System.Drawing.Color.White
        Me.btPrint.Value = ""
        '
        'btCancel
        '
        Me.btCancel.AlignCenter = True
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BKColor = System.Drawing.Color.White
        Me.btCancel.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCancel.BottomGreadientColor = System.Drawing.Color.Gainsboro
        Me.btCancel.CaptionText = "ยกเลิก (Esc)"
        Me.btCancel.CaptionTextBottom = ""
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.FontBottom = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btCancel.HColor = System.Drawing.Color.DodgerBlue
        Me.btCancel.Location = New System.Drawing.Point(234, 117)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.PlaySound = False
        Me.btCancel.RoundButton = True
        Me.btCancel.Size = New System.Drawing.Size(81, 38)
        Me.btCancel.SoundFile = "crystalButtonClick.MP3"
        Me.btCancel.TabIndex = 32
        Me.btCancel.TopGradientColor = System.Drawing.Color.White
        Me.btCancel.Value = ""
        '
        'btPreview
        '
        Me.btPreview.AlignCenter = True
        Me.btPreview.BackColor = System.Drawing.Color.White
        Me.btPreview.BKColor = System.Drawing.Color.White
        Me.btPreview.BorderColor = System.Drawing.Color.DarkBlue
        Me.btPreview.BottomGreadientColor = System.Drawing.Color.Gainsboro
        Me.btPreview.CaptionText = "ตัวอย่าง(F1)"
        Me.btPreview.CaptionTextBottom = ""
        Me.btPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPreview.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPreview.FontBottom = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPreview.ForeColorBottom = System.Drawing.SystemColors.ControlText
        Me.btPreview.HColor = System.Drawing.Color.DodgerBlue
        Me.btPreview.Location = New System.Drawing.Point(234, 91)
        Me.btPreview.Name = "btPreview"
        Me.btPreview.PlaySound = False
        Me.btPreview.RoundButton = True
        Me.btPreview.Size = New System.Drawing.Size(81, 25)
        Me.btPreview.SoundFile = "crystalButtonClick.MP3"
        Me.btPreview.TabIndex = 33
        Me.btPreview.TopGradientColor = System.Drawing.Color.White
        Me.btPreview.Value = ""
        '
        'fmAskPrt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(339, 177)
        Me.Controls.Add(Me.btPreview)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btPrint)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pnMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmAskPrt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fmAskPrt"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnMsg As ucPanelTitleV
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btPrint As VelnoLia.crystalButton
    Friend WithEvents btCancel As VelnoLia.crystalButton
    Friend WithEvents btPreview As VelnoLia.crystalButton
End Class
