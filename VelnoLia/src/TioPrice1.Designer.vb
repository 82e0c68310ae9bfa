Partial Class TioPrice1
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt현재상호선택 As System.Windows.Forms.Button
    Friend WithEvents bt기본상호선택 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb기본상호 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처 As System.Windows.Forms.Button

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim tipAppearance143 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt현재상호선택 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt기본상호선택 = New System.Windows.Forms.Button
        Me.tb기본상호 = New System.Windows.Forms.TextBox
        Me.bt거래처 = New System.Windows.Forms.Button
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 1, 수가;"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(752, 499)
        Me.fp.TabIndex = 57
        tipAppearance143.BackColor = System.Drawing.SystemColors.Info
        tipAppearance143.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        tipAppearance143.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = tipAppearance143
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 30
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("FarPoint", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt현재상호선택
        '
        Me.bt현재상호선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt현재상호선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt현재상호선택.Location = New System.Drawing.Point(680, 515)
        Me.bt현재상호선택.Name = "bt현재상호선택"
        Me.bt현재상호선택.Size = New System.Drawing.Size(80, 40)
        Me.bt현재상호선택.TabIndex = 59
        Me.bt현재상호선택.Text = "현재상호 선택"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 539)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 16)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "품목 기본단가를 수정하면 강제로 DB의 모든 약품단가가  수정되니 의료법에 유의!!!"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(8, 518)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 16)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "C1이 정수로 입력된 품목만 단가가 DB에 반영, 2자로 입력된 품목은 금액만 반영"
        '
        'bt기본상호선택
        '
        Me.bt기본상호선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기본상호선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기본상호선택.Location = New System.Drawing.Point(584, 515)
        Me.bt기본상호선택.Name = "bt기본상호선택"
        Me.bt기본상호선택.Size = New System.Drawing.Size(80, 40)
        Me.bt기본상호선택.TabIndex = 65
        Me.bt기본상호선택.Text = "기본상호 선택"
        '
        'tb기본상호
        '
        Me.tb기본상호.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb기본상호.Location = New System.Drawing.Point(416, 523)
        Me.tb기본상호.Name = "tb기본상호"
        Me.tb기본상호.ReadOnly = True
        Me.tb기본상호.Size = New System.Drawing.Size(160, 21)
        Me.tb기본상호.TabIndex = 92
        '
        'bt거래처
        '
        Me.bt거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt거래처.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래처.Location = New System.Drawing.Point(336, 523)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(72, 23)
        Me.bt거래처.TabIndex = 91
        Me.bt거래처.Text = "거래처"
        Me.bt거래처.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TioPrice1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 561)
        Me.Controls.Add(Me.tb기본상호)
        Me.Controls.Add(Me.bt거래처)
        Me.Controls.Add(Me.bt기본상호선택)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.bt현재상호선택)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(776, 184)
        Me.Name = "TioPrice1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처단가"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
