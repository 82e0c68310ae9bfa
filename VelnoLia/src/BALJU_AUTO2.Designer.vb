<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BALJU_AUTO2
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
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BALJU_AUTO2))
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.fps = New FarPoint.Win.Spread.SheetView
        Me.bt발주전표작성 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt전표날짜 = New System.Windows.Forms.DateTimePicker
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "fps04, Sheet1, Row 0, Column 0, 예시상점"
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(1, 46)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(665, 307)
        Me.Fp.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance2
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = "Sheet1"
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 7
        Me.fps.RowCount = 0
        Me.fps.AutoUpdateNotes = True
        Me.fps.ColumnHeader.Cells.Get(0, 0).Value = "발주"
        Me.fps.ColumnHeader.Cells.Get(0, 1).Value = "자재ID"
        Me.fps.ColumnHeader.Cells.Get(0, 2).Value = "품명"
        Me.fps.ColumnHeader.Cells.Get(0, 3).Value = "사이즈"
        Me.fps.ColumnHeader.Cells.Get(0, 4).Value = "단위"
        Me.fps.ColumnHeader.Cells.Get(0, 5).Value = "입고처"
        Me.fps.ColumnHeader.Cells.Get(0, 6).Value = "발주수량"
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt발주전표작성
        '
        Me.bt발주전표작성.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt발주전표작성.BackColor = System.Drawing.Color.Transparent
        Me.bt발주전표작성.Image = CType(resources.GetObject("bt발주전표작성.Image"), System.Drawing.Image)
        Me.bt발주전표작성.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt발주전표작성.Location = New System.Drawing.Point(558, 2)
        Me.bt발주전표작성.Name = "bt발주전표작성"
        Me.bt발주전표작성.Size = New System.Drawing.Size(108, 40)
        Me.bt발주전표작성.TabIndex = 77
        Me.bt발주전표작성.Text = "발주전표작성"
        Me.bt발주전표작성.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(444, 2)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(108, 40)
        Me.bt인쇄.TabIndex = 152
        Me.bt인쇄.Text = "출력(&P)"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.dt전표날짜)
        Me.GroupBox1.Location = New System.Drawing.Point(313, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(124, 40)
        Me.GroupBox1.TabIndex = 153
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "전표날짜(0001)"
        '
        'dt전표날짜
        '
        Me.dt전표날짜.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt전표날짜.CustomFormat = "yyyy년 MM월 dd일 dddd"
        Me.dt전표날짜.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt전표날짜.Location = New System.Drawing.Point(15, 15)
        Me.dt전표날짜.Name = "dt전표날짜"
        Me.dt전표날짜.Size = New System.Drawing.Size(95, 21)
        Me.dt전표날짜.TabIndex = 134
        '
        'BALJU_AUTO2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 353)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt발주전표작성)
        Me.Controls.Add(Me.Fp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BALJU_AUTO2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "본사 발주등록"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt발주전표작성 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt전표날짜 As System.Windows.Forms.DateTimePicker
End Class
