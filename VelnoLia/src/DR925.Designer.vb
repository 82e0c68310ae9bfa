<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_예금주매칭
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        If gfn_RegDRM() = False Then Exit Sub
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim LineBorder1 As New FarPoint.Win.LineBorder(System.Drawing.Color.Silver)
        Dim LineBorder2 As New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, True, True, False, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(J_예금주매칭))
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.btn선택 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lb예금주 = New System.Windows.Forms.Label
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fgp"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Right Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(0, 46)
        Me.fp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(490, 236)
        Me.fp.TabIndex = 39
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ColumnCount = 13
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.ColumnHeader.DefaultStyle.Border = LineBorder1
        Me.fpS.ColumnHeader.DefaultStyle.Locked = False
        Me.fpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Silver
        Me.fpS.RowHeader.DefaultStyle.Border = LineBorder2
        Me.fpS.RowHeader.DefaultStyle.Locked = False
        Me.fpS.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        CType(Me.fpS.Rows.Default, FarPoint.Win.Spread.Row).Height = 25.0!
        Me.fpS.Rows.Get(0).Height = 26.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn선택
        '
        Me.btn선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn선택.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn선택.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(173, Byte), Integer))
        Me.btn선택.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn선택.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btn선택.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn선택.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn선택.Image = CType(resources.GetObject("btn선택.Image"), System.Drawing.Image)
        Me.btn선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn선택.Location = New System.Drawing.Point(361, 297)
        Me.btn선택.Name = "btn선택"
        Me.btn선택.Size = New System.Drawing.Size(117, 35)
        Me.btn선택.TabIndex = 172
        Me.btn선택.Text = "  확인"
        Me.btn선택.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(221, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 17)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "거래처 선택 (더블클릭)"
        '
        'lb예금주
        '
        Me.lb예금주.BackColor = System.Drawing.Color.White
        Me.lb예금주.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb예금주.Location = New System.Drawing.Point(19, 14)
        Me.lb예금주.Name = "lb예금주"
        Me.lb예금주.Size = New System.Drawing.Size(196, 17)
        Me.lb예금주.TabIndex = 174
        '
        'J_예금주매칭
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 344)
        Me.Controls.Add(Me.lb예금주)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn선택)
        Me.Controls.Add(Me.fp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "J_예금주매칭"
        Me.Text = "본인확인 후 사용"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn선택 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lb예금주 As System.Windows.Forms.Label

End Class
