Partial Class eTaxBuy
    Inherits System.Windows.Forms.Form

    'Form은 Dispose()를 재정의하여 구성 요소 목록의 정리 작업을 수행합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '필수 디자이너 변수입니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fps2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck전체거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents tb사업번호 As System.Windows.Forms.TextBox
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt상호 As System.Windows.Forms.Button
    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents Fp2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt사업번호검색 As System.Windows.Forms.Button
    Friend WithEvents tb사업번호검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt해제 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Fps2 = New FarPoint.Win.Spread.SheetView
        Me.bt사업번호검색 = New System.Windows.Forms.Button
        Me.tb사업번호검색 = New System.Windows.Forms.TextBox
        Me.ck전체거래처 = New System.Windows.Forms.CheckBox
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.bt해제 = New System.Windows.Forms.Button
        Me.tb사업번호 = New System.Windows.Forms.TextBox
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt상호 = New System.Windows.Forms.Button
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.bt종료 = New System.Windows.Forms.Button
        Me.Fp2 = New FarPoint.Win.Spread.FpSpread
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fps2
        '
        Me.Fps2.Reset()
        Me.Fps2.SheetName = ""
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps2.ColumnCount = 1
        Me.Fps2.RowCount = 5
        Me.Fps2.AutoUpdateNotes = True
        Me.Fps2.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.Fps2.Columns.Get(0).Label = ""
        Me.Fps2.Columns.Get(0).Width = 79.0!
        Me.Fps2.RowHeader.Columns.Default.Resizable = False
        Me.Fps2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt사업번호검색
        '
        Me.bt사업번호검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt사업번호검색.Location = New System.Drawing.Point(672, 46)
        Me.bt사업번호검색.Name = "bt사업번호검색"
        Me.bt사업번호검색.Size = New System.Drawing.Size(128, 24)
        Me.bt사업번호검색.TabIndex = 182
        Me.bt사업번호검색.Text = ""
        '
        'tb사업번호검색
        '
        Me.tb사업번호검색.Location = New System.Drawing.Point(560, 46)
        Me.tb사업번호검색.Name = "tb사업번호검색"
        Me.tb사업번호검색.Size = New System.Drawing.Size(104, 21)
        Me.tb사업번호검색.TabIndex = 181
        Me.tb사업번호검색.Text = ""
        '
        'ck전체거래처
        '
        Me.ck전체거래처.Location = New System.Drawing.Point(560, 6)
        Me.ck전체거래처.Name = "ck전체거래처"
        Me.ck전체거래처.Size = New System.Drawing.Size(88, 18)
        Me.ck전체거래처.TabIndex = 179
        Me.ck전체거래처.Text = ""
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Location = New System.Drawing.Point(908, 42)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(80, 40)
        Me.bt삭제.TabIndex = 175
        Me.bt삭제.Text = ""
        '
        'bt해제
        '
        Me.bt해제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt해제.Location = New System.Drawing.Point(828, 2)
        Me.bt해제.Name = "bt해제"
        Me.bt해제.Size = New System.Drawing.Size(80, 40)
        Me.bt해제.TabIndex = 174
        Me.bt해제.Text = ""
        '
        'tb사업번호
        '
        Me.tb사업번호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb사업번호.Location = New System.Drawing.Point(80, 46)
        Me.tb사업번호.Name = "tb사업번호"
        Me.tb사업번호.ReadOnly = True
        Me.tb사업번호.Size = New System.Drawing.Size(184, 22)
        Me.tb사업번호.TabIndex = 171
        Me.tb사업번호.Text = ""
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(80, 12)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.ReadOnly = True
        Me.tb상호.Size = New System.Drawing.Size(184, 22)
        Me.tb상호.TabIndex = 165
        Me.tb상호.Text = ""
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 46)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 24)
        Me.Button1.TabIndex = 172
        Me.Button1.Text = ""
        '
        'bt상호
        '
        Me.bt상호.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt상호.Location = New System.Drawing.Point(8, 12)
        Me.bt상호.Name = "bt상호"
        Me.bt상호.Size = New System.Drawing.Size(64, 24)
        Me.bt상호.TabIndex = 167
        Me.bt상호.Text = ""
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp.Location = New System.Drawing.Point(0, 86)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(992, 352)
        Me.Fp.TabIndex = 169
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = ""
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt종료
        '
        Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt종료.Location = New System.Drawing.Point(908, 1)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(80, 40)
        Me.bt종료.TabIndex = 168
        Me.bt종료.Text = ""
        '
        'Fp2
        '
        Me.Fp2.AccessibleDescription = ""
        Me.Fp2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp2.BackColor = System.Drawing.SystemColors.Control
        Me.Fp2.Location = New System.Drawing.Point(0, 438)
        Me.Fp2.Name = "Fp2"
        Me.Fp2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps2})
        Me.Fp2.Size = New System.Drawing.Size(992, 216)
        Me.Fp2.TabIndex = 177
        '
        'eTaxBuy
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(992, 654)
        Me.Controls.Add(Me.ck전체거래처)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.bt해제)
        Me.Controls.Add(Me.tb사업번호)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt상호)
        Me.Controls.Add(Me.Fp)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.Fp2)
        Me.Controls.Add(Me.bt사업번호검색)
        Me.Controls.Add(Me.tb사업번호검색)
        Me.Name = "eTaxBuy"
        Me.Text = ""
        CType(Me.Fps2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
