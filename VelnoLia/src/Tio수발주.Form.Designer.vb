Option Strict Off
Option Explicit On

Partial Class Tio수발주
#Region "Windows Form 디자이너에서 생성한 코드 "
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer
	Public WithEvents bt취소 As System.Windows.Forms.Button
	Public WithEvents bt선택 As System.Windows.Forms.Button
	Friend WithEvents ck완료주문표시 As System.Windows.Forms.CheckBox
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents Fp세부 As FarPoint.Win.Spread.FpSpread
	Friend WithEvents Fp세부S As FarPoint.Win.Spread.SheetView
	Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Public WithEvents cb정렬 As System.Windows.Forms.ComboBox
	Friend WithEvents ck단가재계산 As System.Windows.Forms.CheckBox
	Friend WithEvents FpS As FarPoint.Win.Spread.SheetView
	'참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '이 프로시저를 수정하려면 Windows Form 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt선택 = New System.Windows.Forms.Button
        Me.Fp = New FarPoint.Win.Spread.FpSpread
        Me.FpS = New FarPoint.Win.Spread.SheetView
        Me.ck완료주문표시 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ck단가재계산 = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cb정렬 = New System.Windows.Forms.ComboBox
        Me.Fp세부 = New FarPoint.Win.Spread.FpSpread
        Me.Fp세부S = New FarPoint.Win.Spread.SheetView
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp세부S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt취소.Location = New System.Drawing.Point(855, 162)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(128, 40)
        Me.bt취소.TabIndex = 42
        Me.bt취소.Text = "취   소"
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt선택.Location = New System.Drawing.Point(719, 162)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(128, 40)
        Me.bt선택.TabIndex = 41
        Me.bt선택.Text = "주문불러들이기"
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 0, "
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = "Fp"
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
        Me.Fp.Size = New System.Drawing.Size(991, 100)
        Me.Fp.TabIndex = 43
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'FpS
        '
        Me.FpS.Reset()
        Me.FpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpS.ColumnCount = 5
        Me.FpS.RowCount = 10
        Me.FpS.AutoUpdateNotes = True
        Me.FpS.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpS.DefaultStyle.Locked = False
        Me.FpS.DefaultStyle.Parent = "DataAreaDefault"
        CType(Me.FpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck완료주문표시
        '
        Me.ck완료주문표시.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck완료주문표시.AutoSize = True
        Me.ck완료주문표시.Location = New System.Drawing.Point(9, 168)
        Me.ck완료주문표시.Name = "ck완료주문표시"
        Me.ck완료주문표시.Size = New System.Drawing.Size(152, 16)
        Me.ck완료주문표시.TabIndex = 44
        Me.ck완료주문표시.Text = "완료된 주문도 표시"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Fp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(991, 100)
        Me.Panel1.TabIndex = 45
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 100)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(991, 8)
        Me.Splitter1.TabIndex = 46
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ck단가재계산)
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.ck완료주문표시)
        Me.Panel2.Controls.Add(Me.bt취소)
        Me.Panel2.Controls.Add(Me.bt선택)
        Me.Panel2.Controls.Add(Me.Fp세부)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 108)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(991, 209)
        Me.Panel2.TabIndex = 47
        '
        'ck단가재계산
        '
        Me.ck단가재계산.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck단가재계산.AutoSize = True
        Me.ck단가재계산.ForeColor = System.Drawing.Color.Blue
        Me.ck단가재계산.Location = New System.Drawing.Point(9, 188)
        Me.ck단가재계산.Name = "ck단가재계산"
        Me.ck단가재계산.Size = New System.Drawing.Size(156, 16)
        Me.ck단가재계산.TabIndex = 87
        Me.ck단가재계산.Text = "단가를 다시 계산하기"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cb정렬)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(171, 161)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(215, 44)
        Me.GroupBox4.TabIndex = 86
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "리스트 정렬방식"
        '
        'cb정렬
        '
        Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb정렬.Location = New System.Drawing.Point(8, 18)
        Me.cb정렬.MaxDropDownItems = 20
        Me.cb정렬.Name = "cb정렬"
        Me.cb정렬.Size = New System.Drawing.Size(197, 20)
        Me.cb정렬.TabIndex = 87
        '
        'Fp세부
        '
        Me.Fp세부.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 0, "
        Me.Fp세부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp세부.BackColor = System.Drawing.SystemColors.Control
        Me.Fp세부.Location = New System.Drawing.Point(0, 0)
        Me.Fp세부.Name = "Fp세부"
        Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세부S})
        Me.Fp세부.Size = New System.Drawing.Size(991, 156)
        Me.Fp세부.TabIndex = 45
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp세부.TextTipAppearance = TipAppearance2
        '
        'Fp세부S
        '
        Me.Fp세부S.Reset()
        Me.Fp세부S.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp세부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp세부S.AutoUpdateNotes = True
        Me.Fp세부S.DefaultStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp세부S.DefaultStyle.Locked = False
        Me.Fp세부S.DefaultStyle.Parent = "DataAreaDefault"
        CType(Me.Fp세부S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp세부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Tio수발주
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(991, 317)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Tio수발주"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "수송정보선택"
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp세부S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
