<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmAskPrtReciept
	Inherits fmAskPrt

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
	Friend WithEvents LinkEditMemo As System.Windows.Forms.LinkLabel
	Friend WithEvents cbprtMemo As System.Windows.Forms.CheckBox
	Friend WithEvents cbPrtKeep As System.Windows.Forms.CheckBox
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.LinkEditMemo = New System.Windows.Forms.LinkLabel
		Me.cbprtMemo = New System.Windows.Forms.CheckBox
		Me.cbPrtKeep = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		'
		'LinkEditMemo
		'
		Me.LinkEditMemo.AutoSize = True
		Me.LinkEditMemo.BackColor = System.Drawing.Color.White
		Me.LinkEditMemo.Location = New System.Drawing.Point(242, 67)
		Me.LinkEditMemo.Name = "LinkEditMemo"
		Me.LinkEditMemo.Size = New System.Drawing.Size(69, 12)
		Me.LinkEditMemo.TabIndex = 36
		Me.LinkEditMemo.TabStop = True
		Me.LinkEditMemo.Text = "?????? ????"
		'
		'cbprtMemo
		'
		Me.cbprtMemo.AutoSize = True
		Me.cbprtMemo.BackColor = System.Drawing.Color.White
		Me.cbprtMemo.Location = New System.Drawing.Point(144, 81)
		Me.cbprtMemo.Name = "cbprtMemo"
		Me.cbprtMemo.Size = New System.Drawing.Size(88, 16)
		Me.cbprtMemo.TabIndex = 35
		Me.cbprtMemo.Text = "?????"
		Me.cbprtMemo.UseVisualStyleBackColor = False
		'
		'cbPrtKeep
		'
		Me.cbPrtKeep.AutoSize = True
		Me.cbPrtKeep.BackColor = System.Drawing.Color.White
		Me.cbPrtKeep.Location = New System.Drawing.Point(144, 65)
		Me.cbPrtKeep.Name = "cbPrtKeep"
		Me.cbPrtKeep.Size = New System.Drawing.Size(88, 16)
		Me.cbPrtKeep.TabIndex = 34
		Me.cbPrtKeep.Text = "?????????"
		Me.cbPrtKeep.UseVisualStyleBackColor = False
		'
		'fmAskPrtReciept
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.btPreviewVisible = True
		Me.ClientSize = New System.Drawing.Size(339, 177)
		Me.ControlBox = False
		Me.Controls.Add(Me.LinkEditMemo)
		Me.Controls.Add(Me.cbprtMemo)
		Me.Controls.Add(Me.cbPrtKeep)
		Me.FormText = "????? ???   "
		Me.Location = New System.Drawing.Point(0, 0)
		Me.Name = "fmAskPrtReciept"
		Me.Text = "fmAskPrtReciept"
		Me.Controls.SetChildIndex(Me.cbPrtKeep, 0)
		Me.Controls.SetChildIndex(Me.cbprtMemo, 0)
		Me.Controls.SetChildIndex(Me.LinkEditMemo, 0)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
