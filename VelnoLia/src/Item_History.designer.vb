<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ITEM_HIS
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ITEM_HIS))
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처수정 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처조회 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm전표수정 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ctm건별합산표시 = New System.Windows.Forms.MenuItem()
        Me.ctm전체보기 = New System.Windows.Forms.MenuItem()
        Me.ctm매출만보기 = New System.Windows.Forms.MenuItem()
        Me.ctm매입만보기 = New System.Windows.Forms.MenuItem()
        Me.ctm견적만보기 = New System.Windows.Forms.MenuItem()
        Me.ctm수주만보기 = New System.Windows.Forms.MenuItem()
        Me.ctm발주만보기 = New System.Windows.Forms.MenuItem()
        Me.ctm계정색상표시 = New System.Windows.Forms.MenuItem()
        Me.ctm인쇄엑셀 = New System.Windows.Forms.MenuItem()
        Me.LstItem = New FarPoint.Win.Spread.SheetView()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.LstPart = New FarPoint.Win.Spread.SheetView()
        Me.pn대분류 = New System.Windows.Forms.Panel()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.bt더미 = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pn품목 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ctm거래처품목최근거래 = New System.Windows.Forms.MenuItem()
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
        Me.FpItem.Name = ""
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstItem})
        Me.FpItem.Size = New System.Drawing.Size(445, 477)
        Me.FpItem.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처원장, Me.ctm거래처최근거래, Me.ctm거래처품목최근거래, Me.MenuItem1, Me.ctm거래처수정, Me.ctm거래처조회, Me.MenuItem2, Me.ctm전표수정, Me.MenuItem3, Me.ctm건별합산표시, Me.ctm전체보기, Me.ctm매출만보기, Me.ctm매입만보기, Me.ctm견적만보기, Me.ctm수주만보기, Me.ctm발주만보기, Me.ctm계정색상표시, Me.ctm인쇄엑셀})
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 0
        Me.ctm거래처원장.Text = ""
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 1
        Me.ctm거래처최근거래.Text = ""
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = ""
        '
        'ctm거래처수정
        '
        Me.ctm거래처수정.Index = 4
        Me.ctm거래처수정.Text = ""
        '
        'ctm거래처조회
        '
        Me.ctm거래처조회.Index = 5
        Me.ctm거래처조회.Text = ""
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = ""
        '
        'ctm전표수정
        '
        Me.ctm전표수정.Index = 7
        Me.ctm전표수정.Text = ""
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 8
        Me.MenuItem3.Text = ""
        '
        'ctm건별합산표시
        '
        Me.ctm건별합산표시.Index = 9
        Me.ctm건별합산표시.Text = ""
        '
        'ctm전체보기
        '
        Me.ctm전체보기.Checked = True
        Me.ctm전체보기.Index = 10
        Me.ctm전체보기.Text = ""
        '
        'ctm매출만보기
        '
        Me.ctm매출만보기.Index = 11
        Me.ctm매출만보기.Text = ""
        '
        'ctm매입만보기
        '
        Me.ctm매입만보기.Index = 12
        Me.ctm매입만보기.Text = ""
        '
        'ctm견적만보기
        '
        Me.ctm견적만보기.Index = 13
        Me.ctm견적만보기.Text = ""
        '
        'ctm수주만보기
        '
        Me.ctm수주만보기.Index = 14
        Me.ctm수주만보기.Text = ""
        '
        'ctm발주만보기
        '
        Me.ctm발주만보기.Index = 15
        Me.ctm발주만보기.Text = ""
        '
        'ctm계정색상표시
        '
        Me.ctm계정색상표시.Index = 16
        Me.ctm계정색상표시.Text = ""
        '
        'ctm인쇄엑셀
        '
        Me.ctm인쇄엑셀.Index = 17
        Me.ctm인쇄엑셀.Text = ""
        '
        'LstItem
        '
        Me.LstItem.Reset()
        Me.LstItem.SheetName = ""
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstItem.RowCount = 0
        Me.LstItem.AutoUpdateNotes = True
        Me.LstItem.RowHeader.Columns.Default.Resizable = False
        Me.LstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpPart.BackColor = System.Drawing.SystemColors.Control
        Me.FpPart.Location = New System.Drawing.Point(0, 0)
        Me.FpPart.Name = ""
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.LstPart})
        Me.FpPart.Size = New System.Drawing.Size(200, 446)
        Me.FpPart.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'LstPart
        '
        Me.LstPart.Reset()
        Me.LstPart.SheetName = ""
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.LstPart.ColumnCount = 3
        Me.LstPart.RowCount = 0
        Me.LstPart.AutoUpdateNotes = True
        Me.LstPart.ColumnHeader.Cells.Get(0, 0).Value = ""
        Me.LstPart.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.LstPart.ColumnHeader.Cells.Get(0, 2).Value = ""
        Me.LstPart.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(0).Label = ""
        Me.LstPart.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.LstPart.Columns.Get(1).Label = ""
        Me.LstPart.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.LstPart.RowHeader.Columns.Default.Resizable = False
        Me.LstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pn대분류
        '
        Me.pn대분류.Controls.Add(Me.bt검색)
        Me.pn대분류.Controls.Add(Me.tb검색)
        Me.pn대분류.Controls.Add(Me.bt더미)
        Me.pn대분류.Controls.Add(Me.FpPart)
        Me.pn대분류.Dock = System.Windows.Forms.DockStyle.Left
        Me.pn대분류.Location = New System.Drawing.Point(0, 0)
        Me.pn대분류.Name = ""
        Me.pn대분류.Size = New System.Drawing.Size(200, 477)
        Me.pn대분류.TabIndex = 5
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(140, 449)
        Me.bt검색.Name = ""
        Me.bt검색.Size = New System.Drawing.Size(56, 25)
        Me.bt검색.TabIndex = 89
        Me.bt검색.Text = ""
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb검색.Location = New System.Drawing.Point(8, 451)
        Me.tb검색.Name = ""
        Me.tb검색.Size = New System.Drawing.Size(128, 21)
        Me.tb검색.TabIndex = 88
        '
        'bt더미
        '
        Me.bt더미.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt더미.Location = New System.Drawing.Point(48, 175)
        Me.bt더미.Name = ""
        Me.bt더미.Size = New System.Drawing.Size(75, 23)
        Me.bt더미.TabIndex = 0
        Me.bt더미.Text = ""
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(200, 0)
        Me.Splitter1.Name = ""
        Me.Splitter1.Size = New System.Drawing.Size(3, 477)
        Me.Splitter1.TabIndex = 6
        Me.Splitter1.TabStop = False
        '
        'pn품목
        '
        Me.pn품목.Controls.Add(Me.FpItem)
        Me.pn품목.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn품목.Location = New System.Drawing.Point(203, 0)
        Me.pn품목.Name = ""
        Me.pn품목.Size = New System.Drawing.Size(445, 477)
        Me.pn품목.TabIndex = 7
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'ctm거래처품목최근거래
        '
        Me.ctm거래처품목최근거래.Index = 2
        Me.ctm거래처품목최근거래.Text = ""
        '
        'ITEM_HIS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(648, 477)
        Me.Controls.Add(Me.pn품목)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pn대분류)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn대분류.ResumeLayout(False)
        Me.pn대분류.PerformLayout()
        Me.pn품목.ResumeLayout(False)
        Me.ResumeLayout(False)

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
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm전체보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm견적만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm수주만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm발주만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정색상표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm인쇄엑셀 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm건별합산표시 As System.Windows.Forms.MenuItem
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents ctm매출만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm매입만보기 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처품목최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents bt더미 As System.Windows.Forms.Button
End Class
