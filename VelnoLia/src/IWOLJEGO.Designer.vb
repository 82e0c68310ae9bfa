Partial Class IWOLJEGO
#Region " Windows Form 디자이너에서 생성한 코드 "

    ' Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IWOLJEGO))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread()
        Me.lb대분류코드 = New System.Windows.Forms.Label()
        Me.lb대분류명 = New System.Windows.Forms.Label()
        Me.gb거래처 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb지점 = New System.Windows.Forms.ComboBox()
        Me.rd지점 = New System.Windows.Forms.RadioButton()
        Me.rd본사 = New System.Windows.Forms.RadioButton()
        Me.lb거래처코드 = New System.Windows.Forms.Label()
        Me.up이월연도 = New System.Windows.Forms.NumericUpDown()
        Me.ck현재고 = New System.Windows.Forms.CheckBox()
        Me.bt저장 = New System.Windows.Forms.Button()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb거래처.SuspendLayout()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = "Sheet1"
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 16
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fps대분류.DefaultStyle.Locked = False
        Me.Fps대분류.DefaultStyle.Parent = "DataAreaDefault"
        CType(Me.Fps대분류.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(132, 632)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(92, 32)
        Me.bt취소.TabIndex = 92
        Me.bt취소.Text = "취소(ESC)"
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, シート"
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(248, 8)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(736, 656)
        Me.fp.TabIndex = 90
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaDefault"
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = "Fp대분류, Sheet1, Row 0, Column 0, シート"
        Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp대분류.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp대분류.Location = New System.Drawing.Point(8, 8)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(232, 450)
        Me.Fp대분류.TabIndex = 91
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance2
        Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'lb대분류코드
        '
        Me.lb대분류코드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb대분류코드.ForeColor = System.Drawing.Color.Blue
        Me.lb대분류코드.Location = New System.Drawing.Point(8, 469)
        Me.lb대분류코드.Name = "lb대분류코드"
        Me.lb대분류코드.Size = New System.Drawing.Size(77, 17)
        Me.lb대분류코드.TabIndex = 93
        Me.lb대분류코드.Text = "거래처코드"
        Me.lb대분류코드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb대분류명
        '
        Me.lb대분류명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb대분류명.ForeColor = System.Drawing.Color.Blue
        Me.lb대분류명.Location = New System.Drawing.Point(66, 469)
        Me.lb대분류명.Name = "lb대분류명"
        Me.lb대분류명.Size = New System.Drawing.Size(174, 17)
        Me.lb대분류명.TabIndex = 94
        Me.lb대분류명.Text = "거래처명"
        Me.lb대분류명.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb거래처
        '
        Me.gb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb거래처.Controls.Add(Me.Label1)
        Me.gb거래처.Controls.Add(Me.cb지점)
        Me.gb거래처.Controls.Add(Me.rd지점)
        Me.gb거래처.Controls.Add(Me.rd본사)
        Me.gb거래처.Controls.Add(Me.lb거래처코드)
        Me.gb거래처.Controls.Add(Me.up이월연도)
        Me.gb거래처.ForeColor = System.Drawing.Color.Black
        Me.gb거래처.Location = New System.Drawing.Point(8, 493)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(232, 112)
        Me.gb거래처.TabIndex = 89
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = "거래처"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(96, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "이월연도"
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(16, 64)
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(200, 20)
        Me.cb지점.TabIndex = 82
        '
        'rd지점
        '
        Me.rd지점.Location = New System.Drawing.Point(16, 40)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(80, 24)
        Me.rd지점.TabIndex = 81
        Me.rd지점.Text = "지점"
        '
        'rd본사
        '
        Me.rd본사.Location = New System.Drawing.Point(16, 16)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(80, 24)
        Me.rd본사.TabIndex = 80
        Me.rd본사.Text = "___본사"
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처코드.Location = New System.Drawing.Point(16, 88)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(75, 12)
        Me.lb거래처코드.TabIndex = 78
        Me.lb거래처코드.Text = "거래처코드"
        '
        'up이월연도
        '
        Me.up이월연도.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up이월연도.Location = New System.Drawing.Point(152, 32)
        Me.up이월연도.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.up이월연도.Name = "up이월연도"
        Me.up이월연도.Size = New System.Drawing.Size(64, 26)
        Me.up이월연도.TabIndex = 4
        '
        'ck현재고
        '
        Me.ck현재고.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck현재고.AutoSize = True
        Me.ck현재고.Location = New System.Drawing.Point(24, 611)
        Me.ck현재고.Name = "ck현재고"
        Me.ck현재고.Size = New System.Drawing.Size(88, 16)
        Me.ck현재고.TabIndex = 95
        Me.ck현재고.Text = "입력시 현재고"
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt저장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.bt저장.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(24, 632)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.Size = New System.Drawing.Size(92, 32)
        Me.bt저장.TabIndex = 96
        Me.bt저장.Text = "저장(F9)"
        Me.bt저장.UseVisualStyleBackColor = True
        '
        'IWOLJEGO
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(992, 673)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.lb대분류명)
        Me.Controls.Add(Me.ck현재고)
        Me.Controls.Add(Me.Fp대분류)
        Me.Controls.Add(Me.lb대분류코드)
        Me.Controls.Add(Me.gb거래처)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.fp)
        Me.Name = "IWOLJEGO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "적정재고통제자료관리"
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        CType(Me.up이월연도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lb대분류코드 As System.Windows.Forms.Label
    Friend WithEvents lb대분류명 As System.Windows.Forms.Label
    Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
    Friend WithEvents up이월연도 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents ck현재고 As System.Windows.Forms.CheckBox
#End Region

End Class
