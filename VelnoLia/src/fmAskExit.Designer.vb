<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskExit
	Inherits Form_Gray3D

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	Friend WithEvents btExit As crystal.crystalButton
	Friend WithEvents btCancel As crystal.crystalButton
	Friend WithEvents UcPanelTitleV1 As xPanel.UcPanelTitleV
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.btExit = New crystal.crystalButton
		Me.btCancel = New crystal.crystalButton
		Me.UcPanelTitleV1 = New xPanel.UcPanelTitleV
		Me.SuspendLayout()
		'
		'btExit
		'
		Me.btExit.AlignCenter = True
		Me.btExit.BackColor = System.Drawing.Color.White
		Me.btExit.BKColor = System.Drawing.Color.White
		Me.btExit.BorderColor = System.Drawing.Color.DarkBlue
		Me.btExit.BottomGreadientColor = System.Drawing.Color.LightGray
		Me.btExit.CaptionText = "??????? ?????"
		Me.btExit.CaptionTextBottom = "Close Program"
		Me.btExit.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btExit.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btExit.ForeColorBottom = System.Drawing.Color.DimGray
		Me.btExit.HColor = System.Drawing.Color.Gold
		Me.btExit.Location = New System.Drawing.Point(79, 88)
		Me.btExit.Name = "btExit"
		Me.btExit.PlaySound = False
		Me.btExit.RoundButton = True
		Me.btExit.Size = New System.Drawing.Size(94, 40)
		Me.btExit.SoundFile = "C:\DB\btClick.wav"
		Me.btExit.TabIndex = 0
		Me.btExit.TopGradientColor = System.Drawing.Color.White
		Me.btExit.Value = ""
		'
		'btCancel
		'
		Me.btCancel.AlignCenter = True
		Me.btCancel.BackColor = System.Drawing.Color.White
		Me.btCancel.BKColor = System.Drawing.Color.White
		Me.btCancel.BorderColor = System.Drawing.Color.DarkBlue
		Me.btCancel.BottomGreadientColor = System.Drawing.Color.LightGray
		Me.btCancel.CaptionText = "????"
		Me.btCancel.CaptionTextBottom = "Cancel"
		Me.btCancel.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btCancel.FontBottom = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btCancel.ForeColorBottom = System.Drawing.Color.DimGray
		Me.btCancel.HColor = System.Drawing.Color.Gold
		Me.btCancel.Location = New System.Drawing.Point(177, 88)
		Me.btCancel.Name = "btCancel"
		Me.btCancel.PlaySound = False
		Me.btCancel.RoundButton = True
		Me.btCancel.Size = New System.Drawing.Size(94, 40)
		Me.btCancel.SoundFile = "C:\DB\btClick.wav"
		Me.btCancel.TabIndex = 1
		Me.btCancel.TopGradientColor = System.Drawing.Color.White
		Me.btCancel.Value = ""
		'
		'UcPanelTitleV1
		'
		Me.UcPanelTitleV1.BkColor = xPanel.UcPanelTitleV.eBkColor.Sub_Yellow
		Me.UcPanelTitleV1.ForeColor = System.Drawing.Color.Red
		Me.UcPanelTitleV1.Location = New System.Drawing.Point(12, 13)
		Me.UcPanelTitleV1.Name = "UcPanelTitleV1"
		Me.UcPanelTitleV1.Size = New System.Drawing.Size(336, 130)
		Me.UcPanelTitleV1.TabIndex = 3
		Me.UcPanelTitleV1.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.UcPanelTitleV1.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.UcPanelTitleV1.TitleHeight = 65
		Me.UcPanelTitleV1.TitleText = "????????? ?????"
		'
		'fmAskExit
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.BGColorGreen = False
		Me.ClientSize = New System.Drawing.Size(360, 155)
		Me.ControlBox = False
		Me.Controls.Add(Me.btCancel)
		Me.Controls.Add(Me.btExit)
		Me.Controls.Add(Me.UcPanelTitleV1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "fmAskExit"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "?????? ?????? "
		Me.ResumeLayout(False)

	End Sub
End Class
