Partial Class ItemGt4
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tb잔액 As System.Windows.Forms.Label
    Friend WithEvents tb전기이월 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder23 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder24 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder25 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder27 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder28 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder29 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim ComplexBorder30 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None))
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ItemGt4))
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.tb잔액 = New System.Windows.Forms.Label
        Me.tb전기이월 = New System.Windows.Forms.Label
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "test"
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 6
        Me.FpS.RowCount = 13
        Me.FpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackAndWhite1", System.Drawing.SystemColors.AppWorkspace, System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)), FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Orchid, System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer)), System.Drawing.Color.White, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.Cells.Get(0, 1).Border = ComplexBorder1
        Me.FpS.Cells.Get(0, 2).Border = ComplexBorder2
        Me.FpS.Cells.Get(1, 1).Border = ComplexBorder3
        Me.FpS.Cells.Get(1, 2).Border = ComplexBorder4
        Me.FpS.Cells.Get(2, 1).Border = ComplexBorder5
        Me.FpS.Cells.Get(2, 2).Border = ComplexBorder6
        Me.FpS.Cells.Get(3, 1).Border = ComplexBorder7
        Me.FpS.Cells.Get(3, 2).Border = ComplexBorder8
        Me.FpS.Cells.Get(4, 1).Border = ComplexBorder9
        Me.FpS.Cells.Get(4, 2).Border = ComplexBorder10
        Me.FpS.Cells.Get(5, 1).Border = ComplexBorder11
        Me.FpS.Cells.Get(5, 2).Border = ComplexBorder12
        Me.FpS.Cells.Get(6, 1).Border = ComplexBorder13
        Me.FpS.Cells.Get(6, 2).Border = ComplexBorder14
        Me.FpS.Cells.Get(7, 1).Border = ComplexBorder15
        Me.FpS.Cells.Get(7, 2).Border = ComplexBorder16
        Me.FpS.Cells.Get(8, 1).Border = ComplexBorder17
        Me.FpS.Cells.Get(8, 2).Border = ComplexBorder18
        Me.FpS.Cells.Get(9, 1).Border = ComplexBorder19
        Me.FpS.Cells.Get(9, 2).Border = ComplexBorder20
        Me.FpS.Cells.Get(10, 1).Border = ComplexBorder21
        Me.FpS.Cells.Get(10, 2).Border = ComplexBorder22
        Me.FpS.Cells.Get(11, 1).Border = ComplexBorder23
        Me.FpS.Cells.Get(11, 2).Border = ComplexBorder24
        Me.FpS.Cells.Get(12, 1).Border = ComplexBorder25
        Me.FpS.Cells.Get(12, 2).Border = ComplexBorder26
        Me.FpS.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.FpS.ColumnHeader.Cells.Get(0, 1).Value = "제조입고"
        Me.FpS.ColumnHeader.Cells.Get(0, 2).Value = "매입입고"
        Me.FpS.ColumnHeader.Cells.Get(0, 3).Value = "반품입고"
        Me.FpS.ColumnHeader.Cells.Get(0, 4).Value = "출고"
        Me.FpS.ColumnHeader.Cells.Get(0, 5).Value = "재고"
        Me.FpS.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Orchid
        Me.FpS.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.FpS.ColumnHeader.DefaultStyle.Locked = False
        Me.FpS.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.FpS.Columns.Get(0).Label = "월"
        Me.FpS.Columns.Get(0).Width = 42.0!
        Me.FpS.Columns.Get(1).Border = ComplexBorder27
        Me.FpS.Columns.Get(1).Label = "제조입고"
        Me.FpS.Columns.Get(1).Width = 90.0!
        Me.FpS.Columns.Get(2).Border = ComplexBorder28
        Me.FpS.Columns.Get(2).Label = "매입입고"
        Me.FpS.Columns.Get(2).Width = 90.0!
        Me.FpS.Columns.Get(3).Border = ComplexBorder29
        Me.FpS.Columns.Get(3).Label = "반품입고"
        Me.FpS.Columns.Get(3).Width = 90.0!
        Me.FpS.Columns.Get(4).Label = "출고"
        Me.FpS.Columns.Get(4).Width = 90.0!
        Me.FpS.Columns.Get(5).Border = ComplexBorder30
        Me.FpS.Columns.Get(5).Label = "재고"
        Me.FpS.Columns.Get(5).Width = 100.0!
        Me.FpS.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.FpS.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS.DefaultStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.FpS.DefaultStyle.Locked = False
        Me.FpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.FpS.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        CType(Me.FpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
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
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(280, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 23)
        Me.Button2.TabIndex = 81
        Me.Button2.TabStop = False
        Me.Button2.Text = "엑셀-이월"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(328, 352)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 23)
        Me.Button1.TabIndex = 80
        Me.Button1.TabStop = False
        Me.Button1.Text = "동의"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(8, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 23)
        Me.Button7.TabIndex = 79
        Me.Button7.TabStop = False
        Me.Button7.Text = "년간요약"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(8, 344)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 75
        Me.bt인쇄.TabStop = False
        Me.bt인쇄.Text = "인쇄"
        '
        'bt취소
        '
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(216, 344)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 40)
        Me.bt취소.TabIndex = 77
        Me.bt취소.TabStop = False
        Me.bt취소.Text = "닫기"
        Me.bt취소.Visible = False
        '
        'bt저장
        '
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(112, 344)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(96, 40)
        Me.bt저장.TabIndex = 76
        Me.bt저장.TabStop = False
        Me.bt저장.Text = "확인"
        Me.bt저장.Visible = False
        '
        'up이월연도
        '
        Me.up이월연도.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(112, 8)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.ReadOnly = True
        Me.up이월연도.Size = New System.Drawing.Size(60, 26)
        Me.up이월연도.TabIndex = 73
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp.Location = New System.Drawing.Point(8, 48)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(504, 284)
        Me.Fp.TabIndex = 74
        Me.Fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'tb잔액
        '
        Me.tb잔액.BackColor = System.Drawing.Color.White
        Me.tb잔액.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tb잔액.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb잔액.ForeColor = System.Drawing.Color.Red
        Me.tb잔액.Location = New System.Drawing.Point(384, 352)
        Me.tb잔액.Name = "tb잔액"
        Me.tb잔액.Size = New System.Drawing.Size(128, 23)
        Me.tb잔액.TabIndex = 78
        Me.tb잔액.Text = "31,231,234"
        Me.tb잔액.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb전기이월
        '
        Me.tb전기이월.BackColor = System.Drawing.Color.White
        Me.tb전기이월.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tb전기이월.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb전기이월.Location = New System.Drawing.Point(384, 8)
        Me.tb전기이월.Name = "tb전기이월"
        Me.tb전기이월.Size = New System.Drawing.Size(128, 23)
        Me.tb전기이월.TabIndex = 82
        Me.tb전기이월.Text = "31,231,234"
        Me.tb전기이월.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ItemGt4
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(522, 390)
        Me.Controls.Add(Me.tb전기이월)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.up이월연도)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.tb잔액)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ItemGt4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품 목 월 계 - "
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
