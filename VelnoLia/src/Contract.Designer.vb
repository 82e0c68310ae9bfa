<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Contract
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
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contract))
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.RaisedBevel1Inner))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.RaisedBevel1Inner))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.tb계약서 = New System.Windows.Forms.TextBox
        Me.lb동의안내 = New System.Windows.Forms.Label
        Me.rd동의함 = New System.Windows.Forms.RadioButton
        Me.rd동의안함 = New System.Windows.Forms.RadioButton
        Me.bt진행 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb계약서
        '
        Me.tb계약서.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb계약서.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb계약서.Location = New System.Drawing.Point(0, 0)
        Me.tb계약서.Multiline = True
        Me.tb계약서.Name = "tb계약서"
        Me.tb계약서.ReadOnly = True
        Me.tb계약서.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb계약서.Size = New System.Drawing.Size(509, 350)
        Me.tb계약서.TabIndex = 0
        Me.tb계약서.TabStop = False
        '
        'lb동의안내
        '
        Me.lb동의안내.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb동의안내.AutoSize = True
        Me.lb동의안내.Location = New System.Drawing.Point(12, 364)
        Me.lb동의안내.Name = "lb동의안내"
        Me.lb동의안내.Size = New System.Drawing.Size(269, 12)
        Me.lb동의안내.TabIndex = 1
        Me.lb동의안내.Text = "해당 계약서에 동의 하십니까? (다른곳에서 재전송됩니다.)"
        '
        'rd동의함
        '
        Me.rd동의함.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd동의함.AutoSize = True
        Me.rd동의함.Location = New System.Drawing.Point(14, 390)
        Me.rd동의함.Name = "rd동의함"
        Me.rd동의함.Size = New System.Drawing.Size(77, 16)
        Me.rd동의함.TabIndex = 2
        Me.rd동의함.Text = "동의합니다"
        '
        'rd동의안함
        '
        Me.rd동의안함.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rd동의안함.AutoSize = True
        Me.rd동의안함.Checked = True
        Me.rd동의안함.Location = New System.Drawing.Point(14, 412)
        Me.rd동의안함.Name = "rd동의안함"
        Me.rd동의안함.Size = New System.Drawing.Size(97, 16)
        Me.rd동의안함.TabIndex = 0
        Me.rd동의안함.TabStop = True
        Me.rd동의안함.Text = "동의하지않음"
        '
        'bt진행
        '
        Me.bt진행.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt진행.Location = New System.Drawing.Point(383, 390)
        Me.bt진행.Name = "bt진행"
        Me.bt진행.Size = New System.Drawing.Size(113, 38)
        Me.bt진행.TabIndex = 4
        Me.bt진행.Text = "확 인"
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(432, 357)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(64, 27)
        Me.bt인쇄.TabIndex = 74
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, 대리점, "
        Me.fp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp.Location = New System.Drawing.Point(228, 390)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(32, 35)
        Me.fp.TabIndex = 75
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance4
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.fp.Visible = False
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '
        'Formulas
        '
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 1
        Me.fpS.RowCount = 2
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.Cells.Get(0, 0).Border = ComplexBorder1
        Me.fpS.Cells.Get(0, 0).CellType = TextCellType1
        Me.fpS.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림체", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpS.Cells.Get(0, 0).Value = "인 쇄"
        Me.fpS.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpS.Cells.Get(1, 0).Border = ComplexBorder2
        TextCellType2.MaxLength = 60000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.fpS.Cells.Get(1, 0).CellType = TextCellType2
        Me.fpS.Columns.Get(0).Width = 700.0!
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.Rows.Get(0).Height = 48.0!
        Me.fpS.Rows.Get(1).Height = 600.0!
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Contract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 437)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt진행)
        Me.Controls.Add(Me.rd동의안함)
        Me.Controls.Add(Me.rd동의함)
        Me.Controls.Add(Me.lb동의안내)
        Me.Controls.Add(Me.tb계약서)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Contract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전산망 정보제공 확인서"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb계약서 As System.Windows.Forms.TextBox
    Friend WithEvents lb동의안내 As System.Windows.Forms.Label
    Friend WithEvents rd동의함 As System.Windows.Forms.RadioButton
    Friend WithEvents rd동의안함 As System.Windows.Forms.RadioButton
    Friend WithEvents bt진행 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView

End Class
