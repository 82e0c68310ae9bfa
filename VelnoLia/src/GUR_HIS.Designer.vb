Partial Class GUR_HIS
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
    Friend WithEvents LstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents LstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm품목원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm품목조회 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표수정 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm견적수발주표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단위양식변경적용 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정색상표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인쇄엑셀 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm건별합산표시 As System.Windows.Forms.MenuItem
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents ctm거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents bt더미 As System.Windows.Forms.Button
    '주의: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GUR_HIS))
        Me.LstItem = New FarPoint.Win.Spread.SheetView
        Me.FpPart = New FarPoint.Win.Spread.FpSpread
        Me.LstPart = New FarPoint.Win.Spread.SheetView
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm품목원장 = New System.Windows.Forms.MenuItem
        Me.ctm품목최근거래 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm품목수정 = New System.Windows.Forms.MenuItem
        Me.ctm품목조회 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm전표수정 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm건별합산표시 = New System.Windows.Forms.MenuItem
        Me.ctm견적수발주표시 = New System.Windows.Forms.MenuItem
        Me.ctm단위양식변경적용 = New System.Windows.Forms.MenuItem
        Me.ctm계정색상표시 = New System.Windows.Forms.MenuItem
        Me.ctm인쇄엑셀 = New System.Windows.Forms.MenuItem
        Me.pn대분류 = New System.Windows.Forms.Panel
        Me.bt검색 = New System.Windows.Forms.Button
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt더미 = New System.Windows.Forms.Button
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pn품목 = New System.Windows.Forms.Panel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ctm거래처품목최근거래 = New System.Windows.Forms.MenuItem
        CType(Me.LstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn대분류.SuspendLayout()
        Me.pn품목.SuspendLayout()
        Me.SuspendLayout()
        '
        'LstItem
        '
        Me.LstItem.Reset()
        Me.LstItem.SheetName = "LstItem"
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstItem.RowCount = 0
        Me.LstItem.AutoUpdateNotes = True
        Me.LstItem.RowHeader.Columns.Default.Resizable = False
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstPart})
        Me.FpPart.Size = New System.Drawing.Size(276, 447)
        Me.FpPart.TabIndex = 1
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance7
        '
        'LstPart
        '
        Me.LstPart.Reset()
        Me.LstPart.SheetName = "LstPart"
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstPart.ColumnCount = 3
        Me.LstPart.RowCount = 0
        Me.LstPart.AutoUpdateNotes = True
        Me.LstPart.ColumnHeader.Cells.Get(0, 0).Value = "품목코드"
        Me.LstPart.ColumnHeader.Cells.Get(0, 1).Value = "짧은명칭"
        Me.LstPart.ColumnHeader.Cells.Get(0, 2).Value = "SEQ"
        Me.LstPart.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(0).Label = "품목코드"
        Me.LstPart.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(2).Label = "레코드 ID"
        Me.LstPart.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.RowHeader.Columns.Default.Resizable = True
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstItem})
        Me.FpItem.Size = New System.Drawing.Size(369, 477)
        Me.FpItem.TabIndex = 0
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance8
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm품목원장, Me.ctm품목최근거래, Me.ctm거래처품목최근거래, Me.MenuItem1, Me.ctm품목수정, Me.ctm품목조회, Me.MenuItem2, Me.ctm전표수정, Me.MenuItem3, Me.ctm건별합산표시, Me.ctm견적수발주표시, Me.ctm단위양식변경적용, Me.ctm계정색상표시, Me.ctm인쇄엑셀})
        '
        'ctm품목원장
        '
        Me.ctm품목원장.Index = 0
        Me.ctm품목원장.Text = "품목원장(&L)"
        '
        'ctm품목최근거래
        '
        Me.ctm품목최근거래.Index = 1
        Me.ctm품목최근거래.Text = "품목최근거래(&H)"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "-"
        '
        'ctm품목수정
        '
        Me.ctm품목수정.Index = 4
        Me.ctm품목수정.Text = "품목수정(&E)"
        '
        'ctm품목조회
        '
        Me.ctm품목조회.Index = 5
        Me.ctm품목조회.Text = "품목조회(&I)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "-"
        '
        'ctm전표수정
        '
        Me.ctm전표수정.Index = 7
        Me.ctm전표수정.Text = "전표수정(&F)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = "-"
        '
        'ctm건별합산표시
        '
        Me.ctm건별합산표시.Index = 9
        Me.ctm건별합산표시.Text = "건별합산표시"
        '
        'ctm견적수발주표시
        '
        Me.ctm견적수발주표시.Index = 10
        Me.ctm견적수발주표시.Text = "견적 및 발주 표시(&S)"
        '
        'ctm단위양식변경적용
        '
        Me.ctm단위양식변경적용.Index = 11
        Me.ctm단위양식변경적용.Text = "단위양식/적요정보 변경적용"
        '
        'ctm계정색상표시
        '
        Me.ctm계정색상표시.Index = 12
        Me.ctm계정색상표시.Text = "계정색상 표시"
        '
        'ctm인쇄엑셀
        '
        Me.ctm인쇄엑셀.Index = 13
        Me.ctm인쇄엑셀.Text = "인쇄 및 Excel저장"
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.bt검색)
        Me.pn대분류.Controls.Add(Me.tb검색)
        Me.pn대분류.Controls.Add(Me.bt더미)
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(276, 477)
        Me.pn대분류.TabIndex = 8
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(216, 450)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(56, 25)
        Me.bt검색.TabIndex = 91
        Me.bt검색.Text = "검색"
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.Location = New System.Drawing.Point(3, 452)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(209, 21)
        Me.tb검색.TabIndex = 90
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(72, 59)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(75, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(276, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 477)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(279, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(369, 477)
        Me.pn품목.TabIndex = 10
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'ctm거래처품목최근거래
        '
        Me.ctm거래처품목최근거래.Index = 2
        Me.ctm거래처품목최근거래.Text = "거래처 품목최근거래"
        '
        'GUR_HIS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(648, 477)
        Me.Controls.Add(Me.pn품목)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pn대분류)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GUR_HIS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GUR_HIS"
        CType(Me.LstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn대분류.ResumeLayout(False)
        Me.pn대분류.PerformLayout()
        Me.pn품목.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
