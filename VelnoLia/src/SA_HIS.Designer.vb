Partial Class SA_HIS
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SA_HIS))
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처수정 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처조회 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm전표수정 = New System.Windows.Forms.MenuItem()
        Me.LstItem = New FarPoint.Win.Spread.SheetView()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.LstPart = New FarPoint.Win.Spread.SheetView()
        Me.pn대분류 = New System.Windows.Forms.Panel()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn품목 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn대분류.SuspendLayout()
        Me.pn품목.SuspendLayout()
        Me.SuspendLayout()
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = ""
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpItem.Location = New System.Drawing.Point(0, 0)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstItem})
        Me.FpItem.Size = New System.Drawing.Size(689, 566)
        Me.FpItem.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처원장, Me.ctm거래처최근거래, Me.MenuItem1, Me.ctm거래처수정, Me.ctm거래처조회, Me.MenuItem2, Me.ctm전표수정})
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 0
        Me.ctm거래처원장.Text = "거래처원장 조회"
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 1
        Me.ctm거래처최근거래.Text = "거래처 최근거래"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 3
        Me.ctm거래처수정.Text = "거래처 수정"
        '
        'ctm거래처조회
        '
        Me.ctm거래처조회.Index = 4
        Me.ctm거래처조회.Text = "거래처 상세조회"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'ctm전표수정
        '
        Me.ctm전표수정.Index = 6
        Me.ctm전표수정.Text = "전표수정"
        '
        'LstItem
        '
        Me.LstItem.Reset()
        Me.LstItem.SheetName = "LstItem"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstItem.RowCount = 0
        Me.LstItem.AutoUpdateNotes = True
        Me.LstItem.RowHeader.Columns.Default.Resizable = False
        'Formulas and custom names must be loaded with A1 reference style
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = "fpSpread1, Sheet1, Row 0, Column 1, "
        Me.FpPart.BackColor = System.Drawing.SystemColors.Control
        Me.FpPart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstPart})
        Me.FpPart.Size = New System.Drawing.Size(200, 566)
        Me.FpPart.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'LstPart
        '
        Me.LstPart.Reset()
        Me.LstPart.SheetName = "LstPart"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstPart.ColumnCount = 3
        Me.LstPart.RowCount = 0
        Me.LstPart.AutoUpdateNotes = True
        Me.LstPart.ColumnHeader.Cells.Get(0, 0).Value = "분류"
        Me.LstPart.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.LstPart.ColumnHeader.Cells.Get(0, 2).Value = "분류"
        Me.LstPart.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(0).Label = "대분류"
        Me.LstPart.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(1).Label = "코드"
        Me.LstPart.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.RowHeader.Columns.Default.Resizable = False
        'Formulas and custom names must be loaded with A1 reference style
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.bt더미)
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = "pn대분류"
        Me.pn대분류.Size = New System.Drawing.Size(200, 566)
        Me.pn대분류.TabIndex = 5
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(48, 264)
        Me.bt더미.Name = "bt더미"
        Me.bt더미.Size = New System.Drawing.Size(75, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = "더미"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 566)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(203, 0)
        Me.pn품목.Name = "pn품목"
        Me.pn품목.Size = New System.Drawing.Size(689, 566)
        Me.pn품목.TabIndex = 7
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'SA_HIS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(892, 566)
        Me.Controls.Add(Me.pn품목)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pn대분류)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SA_HIS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn대분류.ResumeLayout(False)
        Me.pn품목.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Friend WithEvents FpItem As FarPoint.Win.Spread.FpSpread
    Friend WithEvents LstItem As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents LstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents pn대분류 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pn품목 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처원장 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처수정 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처조회 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전표수정 As System.Windows.Forms.MenuItem
    Friend WithEvents bt더미 As System.Windows.Forms.Button
End Class
