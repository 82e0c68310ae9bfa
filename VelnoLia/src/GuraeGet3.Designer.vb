Partial Class GuraeGet3
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tb잔액 As System.Windows.Forms.Label
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents tb전기이월 As System.Windows.Forms.TextBox
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GuraeGet3))
        Dim ComplexBorderSide1 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine)
        Dim ComplexBorderSide2 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide3 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide4 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(ComplexBorderSide1, ComplexBorderSide2, ComplexBorderSide3, ComplexBorderSide4)
        Dim ComplexBorderSide5 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine)
        Dim ComplexBorderSide6 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide7 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide8 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(ComplexBorderSide5, ComplexBorderSide6, ComplexBorderSide7, ComplexBorderSide8)
        Dim ComplexBorderSide9 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine)
        Dim ComplexBorderSide10 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide11 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide12 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(ComplexBorderSide9, ComplexBorderSide10, ComplexBorderSide11, ComplexBorderSide12)
        Dim ComplexBorderSide13 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine)
        Dim ComplexBorderSide14 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide15 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorderSide16 As FarPoint.Win.ComplexBorderSide = New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None)
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(ComplexBorderSide13, ComplexBorderSide14, ComplexBorderSide15, ComplexBorderSide16)
        Me.tb잔액 = New System.Windows.Forms.Label
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.tb전기이월 = New System.Windows.Forms.TextBox
        Me.bt저장 = New System.Windows.Forms.Button
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb잔액
        '
        Me.tb잔액.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb잔액.BackColor = System.Drawing.Color.White
        Me.tb잔액.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tb잔액.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb잔액.ForeColor = System.Drawing.Color.Red
        Me.tb잔액.Location = New System.Drawing.Point(732, 368)
        Me.tb잔액.Name = "tb잔액"
        Me.tb잔액.Size = New System.Drawing.Size(140, 23)
        Me.tb잔액.TabIndex = 60
        Me.tb잔액.Text = "0"
        Me.tb잔액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(8, 355)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 57
        Me.bt인쇄.TabStop = False
        Me.bt인쇄.Text = "인쇄  "
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(232, 355)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 59
        Me.bt취소.TabStop = False
        Me.bt취소.Text = "포기  "
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'tb전기이월
        '
        Me.tb전기이월.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb전기이월.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전기이월.Location = New System.Drawing.Point(733, 16)
        Me.tb전기이월.Name = "tb전기이월"
        Me.tb전기이월.Size = New System.Drawing.Size(140, 22)
        Me.tb전기이월.TabIndex = 54
        Me.tb전기이월.Text = "0"
        Me.tb전기이월.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt저장
        '
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(128, 355)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(96, 40)
        Me.bt저장.TabIndex = 58
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "저장  "
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'up이월연도
        '
        Me.up이월연도.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(112, 15)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.Size = New System.Drawing.Size(60, 26)
        Me.up이월연도.TabIndex = 55
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 3, Note assaasd"
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(8, 59)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(864, 284)
        Me.Fp.TabIndex = 56
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Column  Name defines:
        '
        Me.FpS.ColumnCount = 10
        '
        'Row Name Defines:
        '
        Me.FpS.RowCount = 13
        Me.FpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.AppWorkspace, System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Orchid, System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer)), System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = "월"
        Me.FpS.ColumnHeader.Cells.Get(0, 1).Value = "A형식"
        Me.FpS.ColumnHeader.Cells.Get(0, 2).Value = "B형식"
        Me.FpS.ColumnHeader.Cells.Get(0, 3).Value = "C형식"
        Me.FpS.ColumnHeader.Cells.Get(0, 4).Value = "어음(A)"
        Me.FpS.ColumnHeader.Cells.Get(0, 5).Value = "어음(B)"
        Me.FpS.ColumnHeader.Cells.Get(0, 6).Value = "어음(C)"
        Me.FpS.ColumnHeader.Cells.Get(0, 7).Value = "외상"
        Me.FpS.ColumnHeader.Cells.Get(0, 8).Value = "대손"
        Me.FpS.ColumnHeader.Cells.Get(0, 9).Value = "금액"
        Me.FpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Orchid
        Me.FpS.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.FpS.ColumnHeader.DefaultStyle.Locked = False
        Me.FpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.FpS.Columns.Get(0).Label = ""
        Me.FpS.Columns.Get(0).Width = 42.0!
        Me.FpS.Columns.Get(1).Border = ComplexBorder1
        Me.FpS.Columns.Get(1).Label = "A형식"
        Me.FpS.Columns.Get(1).Width = 90.0!
        Me.FpS.Columns.Get(2).Label = "B형식"
        Me.FpS.Columns.Get(2).Width = 90.0!
        Me.FpS.Columns.Get(3).Label = "C형식"
        Me.FpS.Columns.Get(3).Width = 90.0!
        Me.FpS.Columns.Get(4).Border = ComplexBorder2
        Me.FpS.Columns.Get(4).Label = "어음(A)"
        Me.FpS.Columns.Get(4).Width = 90.0!
        Me.FpS.Columns.Get(5).Label = "어음(B)"
        Me.FpS.Columns.Get(5).Width = 90.0!
        Me.FpS.Columns.Get(6).Label = "어음(C)"
        Me.FpS.Columns.Get(6).Width = 90.0!
        Me.FpS.Columns.Get(7).Border = ComplexBorder3
        Me.FpS.Columns.Get(7).Label = "외상"
        Me.FpS.Columns.Get(7).Width = 90.0!
        Me.FpS.Columns.Get(8).Label = "대손"
        Me.FpS.Columns.Get(8).Width = 90.0!
        Me.FpS.Columns.Get(9).Border = ComplexBorder4
        Me.FpS.Columns.Get(9).Label = "금액"
        Me.FpS.Columns.Get(9).Width = 100.0!
        Me.FpS.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.FpS.DefaultStyle.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.FpS.DefaultStyle.Locked = False
        Me.FpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.FpS.RowHeader.Columns.Default.Resizable = True
        Me.FpS.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Orchid
        Me.FpS.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.FpS.RowHeader.DefaultStyle.Locked = False
        Me.FpS.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.FpS.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpS.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.FpS.SheetCornerStyle.BackColor = System.Drawing.Color.Orchid
        Me.FpS.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.FpS.SheetCornerStyle.Locked = False
        Me.FpS.SheetCornerStyle.Parent = "CornerDefault"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(8, 16)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 23)
        Me.Button7.TabIndex = 69
        Me.Button7.TabStop = False
        Me.Button7.Text = " "
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(672, 368)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 70
        Me.Button1.TabStop = False
        Me.Button1.Text = " "
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(632, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 23)
        Me.Button2.TabIndex = 71
        Me.Button2.TabStop = False
        Me.Button2.Text = " "
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GuraeGet3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(882, 410)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.tb전기이월)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.up이월연도)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.tb잔액)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GuraeGet3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "이월금액 / 전기이월 입력"
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
