<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAsk
    Inherits Form_Gray3D

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btCancel As VelnoLia.crystalButton
    Friend WithEvents btOk As VelnoLia.crystalButton
    Friend WithEvents pnInfo As VelnoLia.ucPanelTitleV
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btCancel = New VelnoLia.crystalButton
        Me.btOk = New VelnoLia.crystalButton
        Me.pnInfo = New VelnoLia.ucPanelTitleV
        Me.SuspendLayout()
        '
        'btCancel
        '
        Me.btCancel.AlignCenter = True
        Me.btCancel.BackColor = System.Drawing.Color.White
        Me.btCancel.BKColor = System.Drawing.Color.White
        Me.btCancel.BorderColor = System.Drawing.Color.DarkBlue
        Me.btCancel.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btCancel.CaptionText = "NO"
        Me.btCancel.CaptionTextBottom = "NO"
        Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCancel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btCancel.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btCancel.HColor = System.Drawing.Color.Lime
        Me.btCancel.Location = New System.Drawing.Point(370, 127)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.PlaySound = False
        Me.btCancel.RoundButton = True
        Me.btCancel.Size = New System.Drawing.Size(87, 63)
        Me.btCancel.SoundFile = ""
        Me.btCancel.TabIndex = 12
        Me.btCancel.TopGradientColor = System.Drawing.Color.White
        Me.btCancel.Value = ""
        '
        'btOk
        '
        Me.btOk.AlignCenter = True
        Me.btOk.BackColor = System.Drawing.Color.White
        Me.btOk.BKColor = System.Drawing.Color.White
        Me.btOk.BorderColor = System.Drawing.Color.DarkBlue
        Me.btOk.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btOk.CaptionText = "Đồng ý"
        Me.btOk.CaptionTextBottom = "OK"
        Me.btOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btOk.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btOk.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btOk.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btOk.HColor = System.Drawing.Color.Lime
        Me.btOk.Location = New System.Drawing.Point(370, 63)
        Me.btOk.Name = "btOk"
        Me.btOk.PlaySound = False
        Me.btOk.RoundButton = True
        Me.btOk.Size = New System.Drawing.Size(87, 63)
        Me.btOk.SoundFile = ""
        Me.btOk.TabIndex = 11
        Me.btOk.TopGradientColor = System.Drawing.Color.White
        Me.btOk.Value = ""
        '
        'pnInfo
        '
        Me.pnInfo.BkColor = VelnoLia.ucPanelTitleV.eBkColor.Sub_Green
        Me.pnInfo.ForeColor = System.Drawing.Color.Black
        Me.pnInfo.Location = New System.Drawing.Point(15, 8)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.Size = New System.Drawing.Size(349, 187)
        Me.pnInfo.TabIndex = 13
        Me.pnInfo.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnInfo.TitleFont = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnInfo.TitleHeight = 50
        Me.pnInfo.TitleText = "Chắc chắn"
        '
        'fmAsk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.BGColorGreen = False
        Me.ClientSize = New System.Drawing.Size(474, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOk)
        Me.Controls.Add(Me.pnInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "fmAsk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "fmTele"
        Me.ResumeLayout(False)

    End Sub

End Class
