<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QNAtitle
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        resources = New System.ComponentModel.ComponentResourceManager(GetType(QNAtitle))
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.FpPart = New FarPoint.Win.Spread.FpSpread()
        Me.lstPart = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm새로고침 = New System.Windows.Forms.MenuItem()
        Me.ctmOR검색 = New System.Windows.Forms.MenuItem()
        Me.rd최신글 = New System.Windows.Forms.RadioButton()
        Me.rd많이본글 = New System.Windows.Forms.RadioButton()
        Me.rd제목가나다 = New System.Windows.Forms.RadioButton()
        Me.pn도움말 = New System.Windows.Forms.Panel()
        Me.bt기초영상 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.bt세부내용보기 = New System.Windows.Forms.Button()
        Me.bt질문하기 = New System.Windows.Forms.Button()
        Me.bt초보가이드 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ck즐겨찾기 = New System.Windows.Forms.CheckBox()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn도움말.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(184, 90)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(690, 177)
        Me.fp.TabIndex = 51
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = ""
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.AlternatingRows.Get(1).BackColor = System.Drawing.Color.WhiteSmoke
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.Rows.Default.Height = 25.0!
        '
        'tb검색
        '
        Me.tb검색.BackColor = System.Drawing.Color.White
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(18, 15)
        Me.tb검색.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.tb검색.Name = "tb검색"
        Me.tb검색.Size = New System.Drawing.Size(199, 14)
        Me.tb검색.TabIndex = 0
        '
        'FpPart
        '
        Me.FpPart.AccessibleDescription = ""
        Me.FpPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FpPart.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.FpPart.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.FpPart.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpPart.Location = New System.Drawing.Point(0, 90)
        Me.FpPart.Name = "FpPart"
        Me.FpPart.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstPart})
        Me.FpPart.Size = New System.Drawing.Size(187, 177)
        Me.FpPart.TabIndex = 98
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpPart.TextTipAppearance = TipAppearance2
        '
        'lstPart
        '
        Me.lstPart.Reset()
        Me.lstPart.SheetName = ""
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstPart.ColumnCount = 2
        Me.lstPart.RowCount = 10
        Me.lstPart.AutoUpdateNotes = True
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstPart.ColumnHeader.Cells.Get(0, 1).Value = ""
        Me.lstPart.Columns.Get(0).Width = 1.0!
        Me.lstPart.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.lstPart.Columns.Get(1).Label = ""
        Me.lstPart.Columns.Get(1).Width = 159.0!
        Me.lstPart.DefaultStyle.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lstPart.DefaultStyle.Locked = False
        Me.lstPart.DefaultStyle.Parent = ""
        Me.lstPart.RowHeader.Columns.Default.Resizable = False
        Me.lstPart.RowHeader.Visible = False
        Me.lstPart.Rows.Default.Height = 25.0!
        Me.lstPart.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm새로고침, Me.ctmOR검색})
        '
        'ctm새로고침
        '
        Me.ctm새로고침.Index = 0
        Me.ctm새로고침.Text = ""
        '
        'ctmOR검색
        '
        Me.ctmOR검색.Index = 1
        Me.ctmOR검색.Text = ""
        '
        'rd최신글
        '
        Me.rd최신글.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd최신글.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd최신글.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd최신글.Location = New System.Drawing.Point(611, 5)
        Me.rd최신글.Name = "rd최신글"
        Me.rd최신글.Size = New System.Drawing.Size(72, 24)
        Me.rd최신글.TabIndex = 99
        Me.rd최신글.Text = ""
        '
        'rd많이본글
        '
        Me.rd많이본글.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd많이본글.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd많이본글.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd많이본글.Location = New System.Drawing.Point(689, 6)
        Me.rd많이본글.Name = "rd많이본글"
        Me.rd많이본글.Size = New System.Drawing.Size(80, 21)
        Me.rd많이본글.TabIndex = 100
        Me.rd많이본글.Text = ""
        '
        'rd제목가나다
        '
        Me.rd제목가나다.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rd제목가나다.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.rd제목가나다.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rd제목가나다.Location = New System.Drawing.Point(775, 5)
        Me.rd제목가나다.Name = "rd제목가나다"
        Me.rd제목가나다.Size = New System.Drawing.Size(88, 24)
        Me.rd제목가나다.TabIndex = 101
        Me.rd제목가나다.Text = ""
        '
        'pn도움말
        '
        Me.pn도움말.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.pn도움말.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pn도움말.Controls.Add(Me.bt기초영상)
        Me.pn도움말.Controls.Add(Me.Panel1)
        Me.pn도움말.Controls.Add(Me.bt세부내용보기)
        Me.pn도움말.Controls.Add(Me.bt질문하기)
        Me.pn도움말.Controls.Add(Me.bt초보가이드)
        Me.pn도움말.Controls.Add(Me.Button1)
        Me.pn도움말.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn도움말.Location = New System.Drawing.Point(0, 0)
        Me.pn도움말.Name = "pn도움말"
        Me.pn도움말.Size = New System.Drawing.Size(874, 53)
        Me.pn도움말.TabIndex = 157
        '
        'bt기초영상
        '
        Me.bt기초영상.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt기초영상.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt기초영상.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt기초영상.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.bt기초영상.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt기초영상.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt기초영상.ForeColor = System.Drawing.Color.White
        Me.bt기초영상.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기초영상.Location = New System.Drawing.Point(473, 0)
        Me.bt기초영상.Name = "bt기초영상"
        Me.bt기초영상.Size = New System.Drawing.Size(125, 55)
        Me.bt기초영상.TabIndex = 159
        Me.bt기초영상.TabStop = False
        Me.bt기초영상.Text = ""
        Me.bt기초영상.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt기초영상.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.bt검색)
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Location = New System.Drawing.Point(199, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 41)
        Me.Panel1.TabIndex = 102
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.White
        Me.bt검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(221, 10)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(35, 22)
        Me.bt검색.TabIndex = 91
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'bt세부내용보기
        '
        Me.bt세부내용보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt세부내용보기.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt세부내용보기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt세부내용보기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.bt세부내용보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt세부내용보기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt세부내용보기.ForeColor = System.Drawing.Color.White
        Me.bt세부내용보기.Image = CType(resources.GetObject("bt세부내용보기.Image"), System.Drawing.Image)
        Me.bt세부내용보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt세부내용보기.Location = New System.Drawing.Point(796, 0)
        Me.bt세부내용보기.Name = "bt세부내용보기"
        Me.bt세부내용보기.Size = New System.Drawing.Size(68, 55)
        Me.bt세부내용보기.TabIndex = 63
        Me.bt세부내용보기.Text = ""
        Me.bt세부내용보기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt세부내용보기.UseVisualStyleBackColor = False
        '
        'bt질문하기
        '
        Me.bt질문하기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt질문하기.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt질문하기.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt질문하기.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.bt질문하기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt질문하기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt질문하기.ForeColor = System.Drawing.Color.White
        Me.bt질문하기.Image = CType(resources.GetObject("bt질문하기.Image"), System.Drawing.Image)
        Me.bt질문하기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt질문하기.Location = New System.Drawing.Point(706, 0)
        Me.bt질문하기.Name = "bt질문하기"
        Me.bt질문하기.Size = New System.Drawing.Size(85, 55)
        Me.bt질문하기.TabIndex = 102
        Me.bt질문하기.Text = ""
        Me.bt질문하기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt질문하기.UseVisualStyleBackColor = False
        '
        'bt초보가이드
        '
        Me.bt초보가이드.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt초보가이드.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt초보가이드.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt초보가이드.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.bt초보가이드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt초보가이드.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt초보가이드.ForeColor = System.Drawing.Color.White
        Me.bt초보가이드.Image = CType(resources.GetObject("bt초보가이드.Image"), System.Drawing.Image)
        Me.bt초보가이드.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt초보가이드.Location = New System.Drawing.Point(604, 0)
        Me.bt초보가이드.Name = "bt초보가이드"
        Me.bt초보가이드.Size = New System.Drawing.Size(96, 55)
        Me.bt초보가이드.TabIndex = 155
        Me.bt초보가이드.TabStop = False
        Me.bt초보가이드.Text = ""
        Me.bt초보가이드.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt초보가이드.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(141, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(187, 53)
        Me.Button1.TabIndex = 156
        Me.Button1.Text = ""
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.ck즐겨찾기)
        Me.Panel2.Controls.Add(Me.rd최신글)
        Me.Panel2.Controls.Add(Me.rd많이본글)
        Me.Panel2.Controls.Add(Me.rd제목가나다)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(874, 34)
        Me.Panel2.TabIndex = 158
        '
        'ck즐겨찾기
        '
        Me.ck즐겨찾기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck즐겨찾기.AutoSize = True
        Me.ck즐겨찾기.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ck즐겨찾기.Location = New System.Drawing.Point(524, 8)
        Me.ck즐겨찾기.Name = "ck즐겨찾기"
        Me.ck즐겨찾기.Size = New System.Drawing.Size(74, 19)
        Me.ck즐겨찾기.TabIndex = 102
        Me.ck즐겨찾기.Text = ""
        Me.ck즐겨찾기.UseVisualStyleBackColor = True
        '
        'QNAtitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(874, 266)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pn도움말)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.FpPart)
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(890, 305)
        Me.Name = "QNAtitle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpPart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn도움말.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents FpPart As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lstPart As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm새로고침 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmOR검색 As System.Windows.Forms.MenuItem
    Friend WithEvents rd최신글 As System.Windows.Forms.RadioButton
    Friend WithEvents rd많이본글 As System.Windows.Forms.RadioButton
    Friend WithEvents rd제목가나다 As System.Windows.Forms.RadioButton
    Friend WithEvents pn도움말 As System.Windows.Forms.Panel
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents bt세부내용보기 As System.Windows.Forms.Button
    Friend WithEvents bt질문하기 As System.Windows.Forms.Button
    Friend WithEvents bt초보가이드 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bt기초영상 As System.Windows.Forms.Button
    Friend WithEvents ck즐겨찾기 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
