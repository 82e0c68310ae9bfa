<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITEMGT2
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.tb현재고합계 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.bt적용 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.tb본사지점재고 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb현재고합계
        '
        Me.tb현재고합계.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb현재고합계.Location = New System.Drawing.Point(110, 536)
        Me.tb현재고합계.Name = "tb현재고합계"
        Me.tb현재고합계.ReadOnly = True
        Me.tb현재고합계.Size = New System.Drawing.Size(100, 21)
        Me.tb현재고합계.TabIndex = 7
        Me.tb현재고합계.Text = ""
        Me.tb현재고합계.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(117, 520)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 12)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = ""
        '
        'bt적용
        '
        Me.bt적용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt적용.BackColor = System.Drawing.Color.Transparent
        Me.bt적용.Location = New System.Drawing.Point(12, 516)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(88, 40)
        Me.bt적용.TabIndex = 5
        Me.bt적용.Text = ""
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Location = New System.Drawing.Point(652, 516)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(124, 40)
        Me.bt취소.TabIndex = 82
        Me.bt취소.TabStop = False
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Location = New System.Drawing.Point(516, 516)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(124, 40)
        Me.bt저장.TabIndex = 81
        Me.bt저장.TabStop = False
        Me.bt저장.Text = ""
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(336, 528)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 28)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = ""
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(-1, 1)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(790, 507)
        Me.fp.TabIndex = 88
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 9
        Me.fpS.RowCount = 0
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 3).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 4).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 5).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 6).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 7).Value = ""
        Me.fpS.ColumnHeader.Cells.Get(0, 8).Value = ""
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb본사지점재고
        '
        Me.tb본사지점재고.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb본사지점재고.Location = New System.Drawing.Point(214, 536)
        Me.tb본사지점재고.Name = "tb본사지점재고"
        Me.tb본사지점재고.ReadOnly = True
        Me.tb본사지점재고.Size = New System.Drawing.Size(100, 21)
        Me.tb본사지점재고.TabIndex = 90
        Me.tb본사지점재고.Text = ""
        Me.tb본사지점재고.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 520)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 12)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = ""
        '
        'ITEMGT2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(788, 566)
        Me.Controls.Add(Me.tb본사지점재고)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.tb현재고합계)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.fp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ITEMGT2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb현재고합계 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb본사지점재고 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
