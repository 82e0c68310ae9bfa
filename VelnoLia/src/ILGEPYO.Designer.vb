<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ILGEPYO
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

    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    'NOTE: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ILGEPYO))
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1.SuspendLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Location = New System.Drawing.Point(304, 128)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 94
        Me.bt취소.Text = "취소"
        '
        'bt인쇄
        '
        Me.bt인쇄.Location = New System.Drawing.Point(304, 80)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 40)
        Me.bt인쇄.TabIndex = 93
        Me.bt인쇄.Text = "인쇄"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 64)
        Me.GroupBox1.TabIndex = 92
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "발행기간"
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(188, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(168, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(8, 80)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(288, 88)
        Me.myfp.TabIndex = 95
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = TipAppearance4
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "Sheet1"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 7
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "계정과목"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "적요"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 3
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "외상거래"
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "차변합계"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "계정과목"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "코드"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "적요"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "회사명"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "코드"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "대변합계"
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ILGEPYO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(424, 173)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.myfp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ILGEPYO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "계정별원장"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
