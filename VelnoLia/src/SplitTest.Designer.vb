<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplitTest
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
    '이 프로시저는 Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
		Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.Fp = New FarPoint.Win.Spread.FpSpread
		Me.FpS = New FarPoint.Win.Spread.SheetView
		Me.Fp세부 = New FarPoint.Win.Spread.FpSpread
		Me.Fp세부S = New FarPoint.Win.Spread.SheetView
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Fp세부S, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.Fp)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(549, 85)
		Me.Panel1.TabIndex = 0
		'
		'Splitter1
		'
		Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Splitter1.Location = New System.Drawing.Point(0, 85)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(549, 3)
		Me.Splitter1.TabIndex = 1
		Me.Splitter1.TabStop = False
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.CheckBox1)
		Me.Panel2.Controls.Add(Me.Fp세부)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(0, 88)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(549, 261)
		Me.Panel2.TabIndex = 2
		'
		'Fp
		'
		Me.Fp.AccessibleDescription = ""
		Me.Fp.BackColor = System.Drawing.SystemColors.Control
		Me.Fp.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Fp.Location = New System.Drawing.Point(0, 0)
		Me.Fp.Name = "Fp"
		Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
		Me.Fp.Size = New System.Drawing.Size(549, 85)
		Me.Fp.TabIndex = 44
		TipAppearance2.BackColor = System.Drawing.SystemColors.Info
		TipAppearance2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
		Me.Fp.TextTipAppearance = TipAppearance2
		'
		'FpS
		'
		Me.FpS.Reset()
		Me.FpS.SheetName = "Sheet1"
		Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.FpS.ColumnCount = 5
		Me.FpS.RowCount = 10
		Me.FpS.AutoUpdateNotes = True
		Me.FpS.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.FpS.DefaultStyle.Locked = False
		Me.FpS.DefaultStyle.Parent = "HeaderDefault"
		Me.FpS.RowHeader.Columns.Default.Resizable = False
		Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Fp세부
		'
		Me.Fp세부.AccessibleDescription = ""
		Me.Fp세부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
						Or System.Windows.Forms.AnchorStyles.Left) _
						Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Fp세부.BackColor = System.Drawing.SystemColors.Control
		Me.Fp세부.Location = New System.Drawing.Point(0, 0)
		Me.Fp세부.Name = "Fp세부"
		Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세부S})
		Me.Fp세부.Size = New System.Drawing.Size(549, 206)
		Me.Fp세부.TabIndex = 46
		TipAppearance1.BackColor = System.Drawing.SystemColors.Info
		TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
		Me.Fp세부.TextTipAppearance = TipAppearance1
		'
		'Fp세부S
		'
		Me.Fp세부S.Reset()
		Me.Fp세부S.SheetName = "Sheet1"
		Me.Fp세부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.Fp세부S.AutoUpdateNotes = True
		Me.Fp세부S.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Fp세부S.DefaultStyle.Locked = False
		Me.Fp세부S.DefaultStyle.Parent = "HeaderDefault"
		Me.Fp세부S.RowHeader.Columns.Default.Resizable = False
		Me.Fp세부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'CheckBox1
		'
		Me.CheckBox1.AutoSize = True
		Me.CheckBox1.Location = New System.Drawing.Point(140, 223)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.Size = New System.Drawing.Size(88, 16)
		Me.CheckBox1.TabIndex = 47
		Me.CheckBox1.Text = "CheckBox1"
		Me.CheckBox1.UseVisualStyleBackColor = True
		'
		'SplitTest
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(549, 349)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.Panel1)
		Me.Name = "SplitTest"
		Me.Text = "Form1"
		Me.Panel1.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Fp세부S, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
	Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents Fp세부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
