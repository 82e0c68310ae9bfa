<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 날씨환율
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        If ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.e6EgGHlmH(21432) = False Then Return
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(날씨환율))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt주간날씨 = New System.Windows.Forms.Button()
        Me.lb오늘날씨제목 = New System.Windows.Forms.Label()
        Me.cb지역 = New System.Windows.Forms.ComboBox()
        Me.small이미지 = New System.Windows.Forms.ImageList(Me.components)
        Me.bt새로고침 = New System.Windows.Forms.Button()
        Me.bt환율 = New System.Windows.Forms.Button()
        Me.Fp환율 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp환율_Fps = New FarPoint.Win.Spread.SheetView()
        Me.tm_500ms = New System.Windows.Forms.Timer(Me.components)
        Me.bt미세먼지 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt헤더 = New System.Windows.Forms.Button()
        Me.pn오늘내일모레 = New System.Windows.Forms.Panel()
        Me.pbx날씨 = New System.Windows.Forms.PictureBox()
        Me.lb현재기온 = New System.Windows.Forms.Label()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.tm15sec = New System.Windows.Forms.Timer(Me.components)
        Me.pb전국지도 = New System.Windows.Forms.PictureBox()
        Me.bt서울 = New System.Windows.Forms.Button()
        Me.bt부산 = New System.Windows.Forms.Button()
        Me.bt제주 = New System.Windows.Forms.Button()
        Me.bt대전 = New System.Windows.Forms.Button()
        Me.bt광주 = New System.Windows.Forms.Button()
        Me.bt속초 = New System.Windows.Forms.Button()
        Me.bt강릉 = New System.Windows.Forms.Button()
        Me.bt대구 = New System.Windows.Forms.Button()
        Me.bt전주 = New System.Windows.Forms.Button()
        Me.bt목포 = New System.Windows.Forms.Button()
        Me.bt여수 = New System.Windows.Forms.Button()
        Me.bt울산 = New System.Windows.Forms.Button()
        Me.bt춘천 = New System.Windows.Forms.Button()
        Me.bt서산 = New System.Windows.Forms.Button()
        Me.bt서귀포 = New System.Windows.Forms.Button()
        Me.bt인천 = New System.Windows.Forms.Button()
        Me.bt창원 = New System.Windows.Forms.Button()
        Me.bt안동 = New System.Windows.Forms.Button()
        Me.bt양평 = New System.Windows.Forms.Button()
        Me.bt수원 = New System.Windows.Forms.Button()
        Me.bt파주 = New System.Windows.Forms.Button()
        Me.bt청주 = New System.Windows.Forms.Button()
        CType(Me.Fp환율, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp환율_Fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pn오늘내일모레.SuspendLayout()
        CType(Me.pbx날씨, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb전국지도, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt주간날씨
        '
        Me.bt주간날씨.BackColor = System.Drawing.Color.White
        Me.bt주간날씨.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt주간날씨.FlatAppearance.BorderSize = 0
        Me.bt주간날씨.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt주간날씨.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929018), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt주간날씨.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bt주간날씨.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.bt주간날씨.Location = New System.Drawing.Point(1, 115)
        Me.bt주간날씨.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929032)
        Me.bt주간날씨.Size = New System.Drawing.Size(356, 180)
        Me.bt주간날씨.TabIndex = 2
        Me.bt주간날씨.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929048)
        Me.bt주간날씨.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt주간날씨.UseVisualStyleBackColor = False
        '
        'lb오늘날씨제목
        '
        Me.lb오늘날씨제목.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb오늘날씨제목.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lb오늘날씨제목.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lb오늘날씨제목.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lb오늘날씨제목.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929068), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb오늘날씨제목.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lb오늘날씨제목.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lb오늘날씨제목.Location = New System.Drawing.Point(1, 73)
        Me.lb오늘날씨제목.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929082)
        Me.lb오늘날씨제목.Size = New System.Drawing.Size(668, 40)
        Me.lb오늘날씨제목.TabIndex = 1
        Me.lb오늘날씨제목.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929102)
        Me.lb오늘날씨제목.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb지역
        '
        Me.cb지역.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb지역.BackColor = System.Drawing.Color.White
        Me.cb지역.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929130), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb지역.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cb지역.Location = New System.Drawing.Point(599, 48)
        Me.cb지역.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929138)
        Me.cb지역.Size = New System.Drawing.Size(69, 20)
        Me.cb지역.TabIndex = 5
        Me.cb지역.TabStop = False
        '
        'small이미지
        '
        Me.small이미지.ImageStream = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929150)), System.Windows.Forms.ImageListStreamer)
        Me.small이미지.TransparentColor = System.Drawing.Color.Empty
        Me.small이미지.Images.SetKeyName(0, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929194))
        Me.small이미지.Images.SetKeyName(1, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929226))
        Me.small이미지.Images.SetKeyName(2, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929260))
        Me.small이미지.Images.SetKeyName(3, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929290))
        Me.small이미지.Images.SetKeyName(4, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929320))
        Me.small이미지.Images.SetKeyName(5, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929352))
        Me.small이미지.Images.SetKeyName(6, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929386))
        Me.small이미지.Images.SetKeyName(7, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929416))
        Me.small이미지.Images.SetKeyName(8, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929446))
        Me.small이미지.Images.SetKeyName(9, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929476))
        '
        'bt새로고침
        '
        Me.bt새로고침.BackColor = System.Drawing.Color.Black
        Me.bt새로고침.BackgroundImage = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929506)), System.Drawing.Image)
        Me.bt새로고침.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt새로고침.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt새로고침.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt새로고침.Location = New System.Drawing.Point(1, 47)
        Me.bt새로고침.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929554)
        Me.bt새로고침.Size = New System.Drawing.Size(32, 25)
        Me.bt새로고침.TabIndex = 0
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929570))
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'bt환율
        '
        Me.bt환율.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt환율.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt환율.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt환율.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929582), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt환율.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bt환율.Location = New System.Drawing.Point(1, 412)
        Me.bt환율.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929596)
        Me.bt환율.Size = New System.Drawing.Size(357, 24)
        Me.bt환율.TabIndex = 3
        Me.bt환율.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt환율.UseVisualStyleBackColor = False
        '
        'Fp환율
        '
        Me.Fp환율.AccessibleDescription = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929608)
        Me.Fp환율.BackColor = System.Drawing.Color.Transparent
        Me.Fp환율.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp환율.Location = New System.Drawing.Point(1, 437)
        Me.Fp환율.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929620)
        Me.Fp환율.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp환율_Fps})
        Me.Fp환율.Size = New System.Drawing.Size(357, 176)
        Me.Fp환율.TabIndex = 4
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929632), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp환율.TextTipAppearance = TipAppearance1
        Me.Fp환율.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'Fp환율_Fps
        '
        Me.Fp환율_Fps.Reset()
        Me.Fp환율_Fps.SheetName = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929640)
        Me.Fp환율_Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp환율_Fps.ColumnCount = 7
        Me.Fp환율_Fps.RowCount = 10
        Me.Fp환율_Fps.AutoUpdateNotes = True
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 0).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929650)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 1).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929660)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 2).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929670)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 3).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929680)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 4).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929688)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 5).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929696)
        Me.Fp환율_Fps.ColumnHeader.Cells.Get(0, 6).Value = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929706)
        Me.Fp환율_Fps.Columns.Get(0).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929716)
        Me.Fp환율_Fps.Columns.Get(0).Width = 155.0!
        Me.Fp환율_Fps.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp환율_Fps.Columns.Get(1).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929726)
        Me.Fp환율_Fps.Columns.Get(1).Width = 67.0!
        Me.Fp환율_Fps.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp환율_Fps.Columns.Get(2).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929736)
        Me.Fp환율_Fps.Columns.Get(2).Width = 67.0!
        Me.Fp환율_Fps.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.Fp환율_Fps.Columns.Get(3).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929746)
        Me.Fp환율_Fps.Columns.Get(3).Width = 67.0!
        Me.Fp환율_Fps.Columns.Get(4).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929754)
        Me.Fp환율_Fps.Columns.Get(4).Width = 45.0!
        Me.Fp환율_Fps.Columns.Get(5).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929762)
        Me.Fp환율_Fps.Columns.Get(5).Width = 45.0!
        Me.Fp환율_Fps.Columns.Get(6).Label = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929772)
        Me.Fp환율_Fps.Columns.Get(6).Width = 45.0!
        Me.Fp환율_Fps.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.Fp환율_Fps.DefaultStyle.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929782), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp환율_Fps.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.Fp환율_Fps.DefaultStyle.Locked = False
        Me.Fp환율_Fps.DefaultStyle.Parent = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929792)
        Me.Fp환율_Fps.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp환율_Fps.RowHeader.Columns.Default.Resizable = False
        Me.Fp환율_Fps.RowHeader.Visible = False
        Me.Fp환율_Fps.Rows.Default.Height = 17.0!
        Me.Fp환율_Fps.Rows.Get(0).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(1).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(2).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(3).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(4).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(5).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(6).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(7).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(8).Height = 15.0!
        Me.Fp환율_Fps.Rows.Get(9).Height = 15.0!
        Me.Fp환율_Fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tm_500ms
        '
        Me.tm_500ms.Interval = 500
        '
        'bt미세먼지
        '
        Me.bt미세먼지.BackColor = System.Drawing.Color.White
        Me.bt미세먼지.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt미세먼지.FlatAppearance.BorderSize = 0
        Me.bt미세먼지.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt미세먼지.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929826), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt미세먼지.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.bt미세먼지.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.bt미세먼지.Location = New System.Drawing.Point(1, 337)
        Me.bt미세먼지.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929840)
        Me.bt미세먼지.Size = New System.Drawing.Size(358, 71)
        Me.bt미세먼지.TabIndex = 6
        Me.bt미세먼지.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929856)
        Me.bt미세먼지.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt미세먼지.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 9000
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt헤더
        '
        Me.bt헤더.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt헤더.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.bt헤더.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.bt헤더.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt헤더.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929884), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt헤더.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.bt헤더.Location = New System.Drawing.Point(0, 0)
        Me.bt헤더.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929898)
        Me.bt헤더.Size = New System.Drawing.Size(669, 43)
        Me.bt헤더.TabIndex = 10
        Me.bt헤더.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929910)
        Me.bt헤더.UseVisualStyleBackColor = False
        '
        'pn오늘내일모레
        '
        Me.pn오늘내일모레.BackColor = System.Drawing.Color.White
        Me.pn오늘내일모레.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pn오늘내일모레.Controls.Add(Me.pbx날씨)
        Me.pn오늘내일모레.Location = New System.Drawing.Point(1, 115)
        Me.pn오늘내일모레.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929938)
        Me.pn오늘내일모레.Size = New System.Drawing.Size(357, 216)
        Me.pn오늘내일모레.TabIndex = 11
        '
        'pbx날씨
        '
        Me.pbx날씨.Location = New System.Drawing.Point(0, 0)
        Me.pbx날씨.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929958)
        Me.pbx날씨.Size = New System.Drawing.Size(355, 214)
        Me.pbx날씨.TabIndex = 0
        Me.pbx날씨.TabStop = False
        '
        'lb현재기온
        '
        Me.lb현재기온.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb현재기온.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lb현재기온.Font = New System.Drawing.Font(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929972), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb현재기온.ForeColor = System.Drawing.Color.Black
        Me.lb현재기온.Location = New System.Drawing.Point(576, 79)
        Me.lb현재기온.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3929986)
        Me.lb현재기온.Size = New System.Drawing.Size(57, 31)
        Me.lb현재기온.TabIndex = 22
        Me.lb현재기온.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StatusBar1
        '
        Me.StatusBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StatusBar1.Location = New System.Drawing.Point(0, 609)
        Me.StatusBar1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930002)
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(669, 22)
        Me.StatusBar1.TabIndex = 145
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930026)
        Me.StatusBarPanel1.Width = 540
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel2.MinWidth = 150
        Me.StatusBarPanel2.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930060)
        Me.StatusBarPanel2.Width = 150
        '
        'tm15sec
        '
        Me.tm15sec.Interval = 10000
        '
        'pb전국지도
        '
        Me.pb전국지도.Image = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930094)), System.Drawing.Image)
        Me.pb전국지도.Location = New System.Drawing.Point(363, 115)
        Me.pb전국지도.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930122)
        Me.pb전국지도.Size = New System.Drawing.Size(322, 488)
        Me.pb전국지도.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pb전국지도.TabIndex = 146
        Me.pb전국지도.TabStop = False
        '
        'bt서울
        '
        Me.bt서울.Location = New System.Drawing.Point(459, 151)
        Me.bt서울.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930138)
        Me.bt서울.Size = New System.Drawing.Size(40, 70)
        Me.bt서울.TabIndex = 147
        Me.bt서울.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930150)
        Me.bt서울.UseVisualStyleBackColor = True
        '
        'bt부산
        '
        Me.bt부산.Location = New System.Drawing.Point(619, 380)
        Me.bt부산.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930158)
        Me.bt부산.Size = New System.Drawing.Size(40, 70)
        Me.bt부산.TabIndex = 148
        Me.bt부산.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930170)
        Me.bt부산.UseVisualStyleBackColor = True
        '
        'bt제주
        '
        Me.bt제주.Location = New System.Drawing.Point(418, 505)
        Me.bt제주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930178)
        Me.bt제주.Size = New System.Drawing.Size(40, 70)
        Me.bt제주.TabIndex = 149
        Me.bt제주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930190)
        Me.bt제주.UseVisualStyleBackColor = True
        '
        'bt대전
        '
        Me.bt대전.Location = New System.Drawing.Point(499, 261)
        Me.bt대전.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930198)
        Me.bt대전.Size = New System.Drawing.Size(40, 70)
        Me.bt대전.TabIndex = 150
        Me.bt대전.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930210)
        Me.bt대전.UseVisualStyleBackColor = True
        '
        'bt광주
        '
        Me.bt광주.Location = New System.Drawing.Point(459, 380)
        Me.bt광주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930218)
        Me.bt광주.Size = New System.Drawing.Size(40, 70)
        Me.bt광주.TabIndex = 151
        Me.bt광주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930230)
        Me.bt광주.UseVisualStyleBackColor = True
        '
        'bt속초
        '
        Me.bt속초.Location = New System.Drawing.Point(579, 122)
        Me.bt속초.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930238)
        Me.bt속초.Size = New System.Drawing.Size(40, 70)
        Me.bt속초.TabIndex = 152
        Me.bt속초.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930250)
        Me.bt속초.UseVisualStyleBackColor = True
        '
        'bt강릉
        '
        Me.bt강릉.Location = New System.Drawing.Point(619, 147)
        Me.bt강릉.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930258)
        Me.bt강릉.Size = New System.Drawing.Size(40, 70)
        Me.bt강릉.TabIndex = 153
        Me.bt강릉.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930270)
        Me.bt강릉.UseVisualStyleBackColor = True
        '
        'bt대구
        '
        Me.bt대구.Location = New System.Drawing.Point(539, 308)
        Me.bt대구.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930278)
        Me.bt대구.Size = New System.Drawing.Size(40, 70)
        Me.bt대구.TabIndex = 154
        Me.bt대구.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930290)
        Me.bt대구.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(459, 309)
        Me.bt전주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930298)
        Me.bt전주.Size = New System.Drawing.Size(40, 70)
        Me.bt전주.TabIndex = 155
        Me.bt전주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930310)
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'bt목포
        '
        Me.bt목포.Location = New System.Drawing.Point(419, 407)
        Me.bt목포.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930318)
        Me.bt목포.Size = New System.Drawing.Size(40, 70)
        Me.bt목포.TabIndex = 156
        Me.bt목포.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930330)
        Me.bt목포.UseVisualStyleBackColor = True
        '
        'bt여수
        '
        Me.bt여수.Location = New System.Drawing.Point(499, 407)
        Me.bt여수.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930338)
        Me.bt여수.Size = New System.Drawing.Size(40, 70)
        Me.bt여수.TabIndex = 157
        Me.bt여수.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930350)
        Me.bt여수.UseVisualStyleBackColor = True
        '
        'bt울산
        '
        Me.bt울산.Location = New System.Drawing.Point(619, 309)
        Me.bt울산.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930358)
        Me.bt울산.Size = New System.Drawing.Size(40, 70)
        Me.bt울산.TabIndex = 158
        Me.bt울산.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930370)
        Me.bt울산.UseVisualStyleBackColor = True
        '
        'bt춘천
        '
        Me.bt춘천.Location = New System.Drawing.Point(539, 138)
        Me.bt춘천.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930378)
        Me.bt춘천.Size = New System.Drawing.Size(40, 70)
        Me.bt춘천.TabIndex = 159
        Me.bt춘천.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930390)
        Me.bt춘천.UseVisualStyleBackColor = True
        '
        'bt서산
        '
        Me.bt서산.Location = New System.Drawing.Point(419, 238)
        Me.bt서산.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930398)
        Me.bt서산.Size = New System.Drawing.Size(40, 70)
        Me.bt서산.TabIndex = 160
        Me.bt서산.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930410)
        Me.bt서산.UseVisualStyleBackColor = True
        '
        'bt서귀포
        '
        Me.bt서귀포.Location = New System.Drawing.Point(459, 505)
        Me.bt서귀포.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930418)
        Me.bt서귀포.Size = New System.Drawing.Size(40, 70)
        Me.bt서귀포.TabIndex = 161
        Me.bt서귀포.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930432)
        Me.bt서귀포.UseVisualStyleBackColor = True
        '
        'bt인천
        '
        Me.bt인천.Location = New System.Drawing.Point(379, 167)
        Me.bt인천.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930442)
        Me.bt인천.Size = New System.Drawing.Size(40, 70)
        Me.bt인천.TabIndex = 162
        Me.bt인천.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930454)
        Me.bt인천.UseVisualStyleBackColor = True
        '
        'bt창원
        '
        Me.bt창원.Location = New System.Drawing.Point(579, 380)
        Me.bt창원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930462)
        Me.bt창원.Size = New System.Drawing.Size(40, 70)
        Me.bt창원.TabIndex = 163
        Me.bt창원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930474)
        Me.bt창원.UseVisualStyleBackColor = True
        '
        'bt안동
        '
        Me.bt안동.Location = New System.Drawing.Point(579, 252)
        Me.bt안동.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930482)
        Me.bt안동.Size = New System.Drawing.Size(40, 70)
        Me.bt안동.TabIndex = 164
        Me.bt안동.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930494)
        Me.bt안동.UseVisualStyleBackColor = True
        '
        'bt양평
        '
        Me.bt양평.Location = New System.Drawing.Point(499, 167)
        Me.bt양평.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930502)
        Me.bt양평.Size = New System.Drawing.Size(40, 70)
        Me.bt양평.TabIndex = 165
        Me.bt양평.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930514)
        Me.bt양평.UseVisualStyleBackColor = True
        '
        'bt수원
        '
        Me.bt수원.Location = New System.Drawing.Point(459, 222)
        Me.bt수원.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930522)
        Me.bt수원.Size = New System.Drawing.Size(40, 70)
        Me.bt수원.TabIndex = 166
        Me.bt수원.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930534)
        Me.bt수원.UseVisualStyleBackColor = True
        '
        'bt파주
        '
        Me.bt파주.Location = New System.Drawing.Point(419, 141)
        Me.bt파주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930542)
        Me.bt파주.Size = New System.Drawing.Size(40, 70)
        Me.bt파주.TabIndex = 167
        Me.bt파주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930554)
        Me.bt파주.UseVisualStyleBackColor = True
        '
        'bt청주
        '
        Me.bt청주.Location = New System.Drawing.Point(539, 237)
        Me.bt청주.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930562)
        Me.bt청주.Size = New System.Drawing.Size(40, 70)
        Me.bt청주.TabIndex = 168
        Me.bt청주.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930574)
        Me.bt청주.UseVisualStyleBackColor = True
        '
        '날씨환율
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(669, 631)
        Me.Controls.Add(Me.bt청주)
        Me.Controls.Add(Me.bt파주)
        Me.Controls.Add(Me.bt수원)
        Me.Controls.Add(Me.bt양평)
        Me.Controls.Add(Me.bt안동)
        Me.Controls.Add(Me.bt창원)
        Me.Controls.Add(Me.bt인천)
        Me.Controls.Add(Me.bt서귀포)
        Me.Controls.Add(Me.bt서산)
        Me.Controls.Add(Me.bt춘천)
        Me.Controls.Add(Me.bt울산)
        Me.Controls.Add(Me.bt여수)
        Me.Controls.Add(Me.bt목포)
        Me.Controls.Add(Me.bt전주)
        Me.Controls.Add(Me.bt대구)
        Me.Controls.Add(Me.bt강릉)
        Me.Controls.Add(Me.bt속초)
        Me.Controls.Add(Me.bt광주)
        Me.Controls.Add(Me.bt대전)
        Me.Controls.Add(Me.bt제주)
        Me.Controls.Add(Me.bt부산)
        Me.Controls.Add(Me.bt서울)
        Me.Controls.Add(Me.pb전국지도)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.lb현재기온)
        Me.Controls.Add(Me.pn오늘내일모레)
        Me.Controls.Add(Me.bt헤더)
        Me.Controls.Add(Me.bt미세먼지)
        Me.Controls.Add(Me.Fp환율)
        Me.Controls.Add(Me.bt환율)
        Me.Controls.Add(Me.bt새로고침)
        Me.Controls.Add(Me.cb지역)
        Me.Controls.Add(Me.bt주간날씨)
        Me.Controls.Add(Me.lb오늘날씨제목)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930582)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(258, 598)
        Me.Name = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930606)
        Me.Text = ed6Ijd6V48tSg9p6EG.enOkNhWuVuCNOPbMVj.eaFkVdCf4(3930618)
        CType(Me.Fp환율, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp환율_Fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pn오늘내일모레.ResumeLayout(False)
        CType(Me.pbx날씨, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb전국지도, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt주간날씨 As System.Windows.Forms.Button
    Friend WithEvents lb오늘날씨제목 As System.Windows.Forms.Label
    Friend WithEvents cb지역 As System.Windows.Forms.ComboBox
    Friend WithEvents small이미지 As System.Windows.Forms.ImageList
    Friend WithEvents bt새로고침 As System.Windows.Forms.Button
    Friend WithEvents bt환율 As System.Windows.Forms.Button
    Friend WithEvents Fp환율 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp환율_Fps As FarPoint.Win.Spread.SheetView
    Friend WithEvents tm_500ms As System.Windows.Forms.Timer
    Friend WithEvents bt미세먼지 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bt헤더 As System.Windows.Forms.Button
    Friend WithEvents pn오늘내일모레 As System.Windows.Forms.Panel
    Friend WithEvents pbx날씨 As System.Windows.Forms.PictureBox
    Friend WithEvents lb현재기온 As System.Windows.Forms.Label
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents tm15sec As System.Windows.Forms.Timer
    Friend WithEvents pb전국지도 As System.Windows.Forms.PictureBox
    Friend WithEvents bt서울 As System.Windows.Forms.Button
    Friend WithEvents bt부산 As System.Windows.Forms.Button
    Friend WithEvents bt제주 As System.Windows.Forms.Button
    Friend WithEvents bt대전 As System.Windows.Forms.Button
    Friend WithEvents bt광주 As System.Windows.Forms.Button
    Friend WithEvents bt속초 As System.Windows.Forms.Button
    Friend WithEvents bt강릉 As System.Windows.Forms.Button
    Friend WithEvents bt대구 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents bt목포 As System.Windows.Forms.Button
    Friend WithEvents bt여수 As System.Windows.Forms.Button
    Friend WithEvents bt울산 As System.Windows.Forms.Button
    Friend WithEvents bt춘천 As System.Windows.Forms.Button
    Friend WithEvents bt서산 As System.Windows.Forms.Button
    Friend WithEvents bt서귀포 As System.Windows.Forms.Button
    Friend WithEvents bt인천 As System.Windows.Forms.Button
    Friend WithEvents bt창원 As System.Windows.Forms.Button
    Friend WithEvents bt안동 As System.Windows.Forms.Button
    Friend WithEvents bt양평 As System.Windows.Forms.Button
    Friend WithEvents bt수원 As System.Windows.Forms.Button
    Friend WithEvents bt파주 As System.Windows.Forms.Button
    Friend WithEvents bt청주 As System.Windows.Forms.Button

End Class
