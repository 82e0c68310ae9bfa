Option Strict Off
Option Explicit On

Partial Class GANPON
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim newtipAppearance As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GANPON))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth1 = New System.Windows.Forms.NumericUpDown
        Me.tbYear2 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth2 = New System.Windows.Forms.NumericUpDown
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbYear1)
        Me.GroupBox1.Controls.Add(Me.tbMonth1)
        Me.GroupBox1.Controls.Add(Me.tbYear2)
        Me.GroupBox1.Controls.Add(Me.tbMonth2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 64)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "조회월"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(128, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "~"
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(16, 24)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(64, 26)
        Me.tbYear1.TabIndex = 26
        Me.tbYear1.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth1
        '
        Me.tbMonth1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth1.Location = New System.Drawing.Point(80, 24)
        Me.tbMonth1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth1.Name = "tbMonth1"
        Me.tbMonth1.ReadOnly = True
        Me.tbMonth1.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth1.TabIndex = 29
        Me.tbMonth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tbYear2
        '
        Me.tbYear2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear2.Location = New System.Drawing.Point(152, 24)
        Me.tbYear2.Maximum = New Decimal(New Integer() {2005, 0, 0, 0})
        Me.tbYear2.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear2.Name = "tbYear2"
        Me.tbYear2.ReadOnly = True
        Me.tbYear2.Size = New System.Drawing.Size(64, 26)
        Me.tbYear2.TabIndex = 28
        Me.tbYear2.Value = New Decimal(New Integer() {2003, 0, 0, 0})
        '
        'tbMonth2
        '
        Me.tbMonth2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth2.Location = New System.Drawing.Point(216, 24)
        Me.tbMonth2.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth2.Name = "tbMonth2"
        Me.tbMonth2.ReadOnly = True
        Me.tbMonth2.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth2.TabIndex = 30
        Me.tbMonth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(8, 80)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(272, 40)
        Me.myfp.TabIndex = 96
        newtipAppearance.BackColor = System.Drawing.SystemColors.Info
        newtipAppearance.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        newtipAppearance.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = newtipAppearance
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "myfps"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 10
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("MySkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.myfps.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 1).Value = "구분"
        Me.myfps.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 2).Value = "ID"
        Me.myfps.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "입고"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 5).Value = "출고"
        Me.myfps.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 7).Value = "재고"
        Me.myfps.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 9).Value = "적요"
        Me.myfps.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "월일"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "이동"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "거래처"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "수량"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "단가"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "수량"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "단가"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 7).Value = "수량"
        Me.myfps.ColumnHeader.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 8).Value = "금액"
        Me.myfps.ColumnHeader.Cells.Get(1, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.Columns.Get(1).Label = "구분"
        Me.myfps.Columns.Get(1).Width = 81.0!
        Me.myfps.Columns.Get(2).Label = "ID"
        Me.myfps.Columns.Get(2).Width = 74.0!
        Me.myfps.Columns.Get(6).Label = "단가"
        Me.myfps.Columns.Get(6).Width = 84.0!
        Me.myfps.Columns.Get(8).Label = "금액"
        Me.myfps.Columns.Get(8).Width = 85.0!
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(288, 64)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 48)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "취  소(&C)"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(288, 16)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 48)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인  쇄(&P)"
        '
        'GANPON
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(416, 133)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.myfp)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "GANPON"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "월별간이수불조회(S)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbYear2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbYear2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
#End Region
End Class
