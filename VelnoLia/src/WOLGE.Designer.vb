Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WOLGE
#Region "Windows Form 디자이너 생성 코드 "
    Inherits System.Windows.Forms.Form

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents tbYear1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbMonth1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cb관리비 As System.Windows.Forms.ComboBox
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rd그래프 As System.Windows.Forms.RadioButton
    Friend WithEvents rd보고서 As System.Windows.Forms.RadioButton
    Friend WithEvents gb관리비 As System.Windows.Forms.GroupBox

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        resources = New System.ComponentModel.ComponentResourceManager(GetType(WOLGE))
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbYear1 = New System.Windows.Forms.NumericUpDown
        Me.tbMonth1 = New System.Windows.Forms.NumericUpDown
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.gb관리비 = New System.Windows.Forms.GroupBox
        Me.cb관리비 = New System.Windows.Forms.ComboBox
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.bt종료 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rd그래프 = New System.Windows.Forms.RadioButton
        Me.rd보고서 = New System.Windows.Forms.RadioButton
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb관리비.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "일자별"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 12
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "일"
        Me.myfps.ColumnHeader.Cells.Get(0, 1).Value = "위탁급식"
        Me.myfps.ColumnHeader.Cells.Get(0, 2).Value = "외래식대"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "친절민원처리"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "청소용역"
        Me.myfps.ColumnHeader.Cells.Get(0, 5).Value = "시설용역"
        Me.myfps.ColumnHeader.Cells.Get(0, 6).Value = "경비용역"
        Me.myfps.ColumnHeader.Cells.Get(0, 7).Value = "방충방역"
        Me.myfps.ColumnHeader.Cells.Get(0, 8).Value = "조리보조원"
        Me.myfps.ColumnHeader.Cells.Get(0, 9).Value = "시설소모품비"
        Me.myfps.ColumnHeader.Cells.Get(0, 10).Value = "본관사무실전기료"
        Me.myfps.ColumnHeader.Cells.Get(0, 11).Value = "린넨클리닝비"
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "No"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "잉여금"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "각실회포"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "세탁물"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "전화료"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "약국사용료"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "주차료"
        Me.myfps.ColumnHeader.Cells.Get(1, 7).Value = "수술방사용료"
        Me.myfps.ColumnHeader.Cells.Get(1, 8).Value = "외상/환불환자"
        Me.myfps.ColumnHeader.Cells.Get(1, 9).Value = "의료보험환수금"
        Me.myfps.ColumnHeader.Cells.Get(1, 10).Value = "헬리콥터기부금"
        Me.myfps.ColumnHeader.Cells.Get(1, 11).Value = "잉여금(관리비)"
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbYear1)
        Me.GroupBox1.Controls.Add(Me.tbMonth1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(128, 64)
        Me.GroupBox1.TabIndex = 96
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "조회기간"
        '
        'tbYear1
        '
        Me.tbYear1.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbYear1.Location = New System.Drawing.Point(8, 19)
        Me.tbYear1.Maximum = New Decimal(New Integer() {2006, 0, 0, 0})
        Me.tbYear1.Minimum = New Decimal(New Integer() {1996, 0, 0, 0})
        Me.tbYear1.Name = "tbYear1"
        Me.tbYear1.ReadOnly = True
        Me.tbYear1.Size = New System.Drawing.Size(64, 26)
        Me.tbYear1.TabIndex = 30
        Me.tbYear1.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'tbMonth1
        '
        Me.tbMonth1.Font = New System.Drawing.Font("맑은 고딕", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbMonth1.Location = New System.Drawing.Point(72, 19)
        Me.tbMonth1.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.tbMonth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbMonth1.Name = "tbMonth1"
        Me.tbMonth1.ReadOnly = True
        Me.tbMonth1.Size = New System.Drawing.Size(40, 26)
        Me.tbMonth1.TabIndex = 31
        Me.tbMonth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(232, 136)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns Or FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(160, 56)
        Me.myfp.TabIndex = 99
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = TipAppearance1
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'gb관리비
        '
        Me.gb관리비.Controls.Add(Me.cb관리비)
        Me.gb관리비.Location = New System.Drawing.Point(8, 152)
        Me.gb관리비.Name = "gb관리비"
        Me.gb관리비.Size = New System.Drawing.Size(216, 64)
        Me.gb관리비.TabIndex = 106
        Me.gb관리비.TabStop = False
        Me.gb관리비.Text = "PART"
        '
        'cb관리비
        '
        Me.cb관리비.Location = New System.Drawing.Point(16, 24)
        Me.cb관리비.Name = "cb관리비"
        Me.cb관리비.Size = New System.Drawing.Size(184, 20)
        Me.cb관리비.TabIndex = 4
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(240, 8)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(96, 40)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "인쇄(&P)"
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(240, 56)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(96, 40)
        Me.bt종료.TabIndex = 110
        Me.bt종료.Text = "종료(&C)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rd그래프)
        Me.GroupBox6.Controls.Add(Me.rd보고서)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(216, 56)
        Me.GroupBox6.TabIndex = 109
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "출력방법"
        '
        'rd그래프
        '
        Me.rd그래프.Checked = True
        Me.rd그래프.Location = New System.Drawing.Point(104, 24)
        Me.rd그래프.Name = "rd그래프"
        Me.rd그래프.Size = New System.Drawing.Size(88, 24)
        Me.rd그래프.TabIndex = 1
        Me.rd그래프.TabStop = True
        Me.rd그래프.Text = "그래프"
        '
        'rd보고서
        '
        Me.rd보고서.Location = New System.Drawing.Point(8, 24)
        Me.rd보고서.Name = "rd보고서"
        Me.rd보고서.Size = New System.Drawing.Size(96, 24)
        Me.rd보고서.TabIndex = 0
        Me.rd보고서.Text = "보고서"
        '
        'WOLGE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(344, 221)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.gb관리비)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.myfp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "WOLGE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DAY CHART_[INPUT_O]"
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.tbYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMonth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb관리비.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
