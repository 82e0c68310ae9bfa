<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorDial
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
    '수정하려면 Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 써서 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Fp색상 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp색상S = New FarPoint.Win.Spread.SheetView()
        Me.bt선택 = New System.Windows.Forms.Button()
        Me.tb글씨체 = New System.Windows.Forms.TextBox()
        Me.bt글씨체 = New System.Windows.Forms.Button()
        Me.FontDlg = New System.Windows.Forms.FontDialog()
        CType(Me.Fp색상, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp색상S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fp색상
        '
        Me.Fp색상.AccessibleDescription = ""
        Me.Fp색상.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp색상.BackColor = System.Drawing.SystemColors.Control
        Me.Fp색상.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp색상.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp색상.Location = New System.Drawing.Point(0, 0)
        Me.Fp색상.Name = "Fp색상"
        Me.Fp색상.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp색상S})
        Me.Fp색상.Size = New System.Drawing.Size(257, 323)
        Me.Fp색상.TabIndex = 161
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp색상.TextTipAppearance = TipAppearance1
        '
        'Fp색상S
        '
        Me.Fp색상S.Reset()
        Me.Fp색상S.SheetName = ""
        Me.Fp색상S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp색상S.ColumnCount = 3
        Me.Fp색상S.RowCount = 1
        Me.Fp색상S.AutoUpdateNotes = True
        Me.Fp색상S.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fp색상S.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.Fp색상S.ColumnHeader.Visible = False
        Me.Fp색상S.Columns.Get(0).CellType = TextCellType1
        Me.Fp색상S.Columns.Get(0).Label = ""
        Me.Fp색상S.Columns.Get(0).Width = 39.0!
        Me.Fp색상S.Columns.Get(1).Width = 100.0!
        Me.Fp색상S.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.Fp색상S.Columns.Get(2).Label = ""
        Me.Fp색상S.Columns.Get(2).Locked = True
        Me.Fp색상S.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp색상S.Columns.Get(2).Width = 100.0!
        Me.Fp색상S.RowHeader.Columns.Default.Resizable = False
        Me.Fp색상S.RowHeader.Visible = False
        Me.Fp색상S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt선택.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt선택.Location = New System.Drawing.Point(298, 334)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(79, 38)
        Me.bt선택.TabIndex = 162
        Me.bt선택.Text = "선택(&O)"
        '
        'tb글씨체
        '
        Me.tb글씨체.Location = New System.Drawing.Point(277, 41)
        Me.tb글씨체.Name = "tb글씨체"
        Me.tb글씨체.Size = New System.Drawing.Size(100, 21)
        Me.tb글씨체.TabIndex = 163
        Me.tb글씨체.Text = "굴림체"
        '
        'bt글씨체
        '
        Me.bt글씨체.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt글씨체.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt글씨체.Location = New System.Drawing.Point(277, 85)
        Me.bt글씨체.Name = "bt글씨체"
        Me.bt글씨체.Size = New System.Drawing.Size(100, 30)
        Me.bt글씨체.TabIndex = 164
        Me.bt글씨체.Text = "글씨체(&F)"
        '
        'ColorDial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 384)
        Me.Controls.Add(Me.bt글씨체)
        Me.Controls.Add(Me.tb글씨체)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.Fp색상)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        CType(Me.Fp색상, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp색상S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Fp색상 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp색상S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt선택 As System.Windows.Forms.Button
    Friend WithEvents tb글씨체 As System.Windows.Forms.TextBox
    Friend WithEvents bt글씨체 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
End Class
