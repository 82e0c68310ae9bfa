Partial Public Class SMS_kt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_kt))
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        TextCellType3 = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.tmxSMS메시지 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt안서비스도움말 = New System.Windows.Forms.Button()
        Me.bt번호추가 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tb수신처메모 = New System.Windows.Forms.TextBox()
        Me.tb비고사항메모 = New System.Windows.Forms.TextBox()
        Me.bt가변항목미리보기 = New System.Windows.Forms.Button()
        Me.bt저장 = New System.Windows.Forms.Button()
        Me.bt열기 = New System.Windows.Forms.Button()
        Me.bt삭제 = New System.Windows.Forms.Button()
        Me.bt상세설명 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.bt다시쓰기 = New System.Windows.Forms.Button()
        Me.tb발신전화콜백 = New System.Windows.Forms.TextBox()
        Me.bt1건미리보기 = New System.Windows.Forms.Button()
        Me.bt새로고침 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbCID = New System.Windows.Forms.GroupBox()
        Me.FpItem = New FarPoint.Win.Spread.FpSpread()
        Me.lstitem = New FarPoint.Win.Spread.SheetView()
        Me.bt재로그인 = New System.Windows.Forms.Button()
        Me.tb강제지역번호 = New System.Windows.Forms.TextBox()
        Me.bt대량SMS = New System.Windows.Forms.Button()
        Me.bt견적입력 = New System.Windows.Forms.Button()
        Me.cb읽을날짜수 = New System.Windows.Forms.ComboBox()
        Me.txtLoginStateText = New System.Windows.Forms.TextBox()
        Me.bt주문서입력 = New System.Windows.Forms.Button()
        Me.bt발신자정보초기화 = New System.Windows.Forms.Button()
        Me.bt거래표입력 = New System.Windows.Forms.Button()
        Me.tb전화걸기2 = New System.Windows.Forms.TextBox()
        Me.bt전화2 = New System.Windows.Forms.Button()
        Me.tb전화걸기1 = New System.Windows.Forms.TextBox()
        Me.bt전화1 = New System.Windows.Forms.Button()
        Me.cb위치1 = New System.Windows.Forms.ComboBox()
        Me.bt위치코드1 = New System.Windows.Forms.Button()
        Me.lb지역번호 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmd_ClearUserMsg = New System.Windows.Forms.Button()
        Me.bt메뉴 = New System.Windows.Forms.Button()
        Me.lb선택거래처 = New System.Windows.Forms.Label()
        Me.tb거래처정보 = New System.Windows.Forms.TextBox()
        Me.Fp최근거래 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp최근거래S = New FarPoint.Win.Spread.SheetView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Fp메시지 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp메시지S = New FarPoint.Win.Spread.SheetView()
        Me.lb송신건수 = New System.Windows.Forms.Label()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.txtUserMsg = New System.Windows.Forms.TextBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm수정 = New System.Windows.Forms.MenuItem()
        Me.ctm추가 = New System.Windows.Forms.MenuItem()
        Me.ctm조회 = New System.Windows.Forms.MenuItem()
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ctm매출입력 = New System.Windows.Forms.MenuItem()
        Me.ctm주문입력 = New System.Windows.Forms.MenuItem()
        Me.ctm예비용 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.ctm메시지숨기기 = New System.Windows.Forms.MenuItem()
        Me.ctm자동갱신 = New System.Windows.Forms.MenuItem()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.bt문자일괄발송 = New System.Windows.Forms.Button()
        Me.tb휴대폰번호 = New System.Windows.Forms.TextBox()
        Me.bt송신 = New System.Windows.Forms.Button()
        Me.bt패스워드 = New System.Windows.Forms.Button()
        Me.bt아이디 = New System.Windows.Forms.Button()
        Me.ck80자초과복수전송 = New System.Windows.Forms.CheckBox()
        Me.lb글자수 = New System.Windows.Forms.Label()
        Me.tb전달내용 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gbCID.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmxSMS메시지
        '
        Me.tmxSMS메시지.Enabled = True
        Me.tmxSMS메시지.Interval = 250
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt안서비스도움말
        '
        Me.bt안서비스도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt안서비스도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt안서비스도움말.Image = CType(resources.GetObject("1"), System.Drawing.Image)
        Me.bt안서비스도움말.Location = New System.Drawing.Point(622, 16)
        Me.bt안서비스도움말.Name = "2"
        Me.bt안서비스도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt안서비스도움말.TabIndex = 101
        Me.bt안서비스도움말.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt안서비스도움말, "3")
        Me.bt안서비스도움말.UseVisualStyleBackColor = False
        '
        'bt번호추가
        '
        Me.bt번호추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt번호추가.Image = CType(resources.GetObject("4"), System.Drawing.Image)
        Me.bt번호추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt번호추가.Location = New System.Drawing.Point(608, 205)
        Me.bt번호추가.Name = "5"
        Me.bt번호추가.Size = New System.Drawing.Size(80, 32)
        Me.bt번호추가.TabIndex = 7
        Me.bt번호추가.Text = "6"
        Me.ToolTip1.SetToolTip(Me.bt번호추가, "7")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "8"
        Me.Label4.Size = New System.Drawing.Size(57, 12)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "9"
        Me.ToolTip1.SetToolTip(Me.Label4, "10")
        '
        'tb수신처메모
        '
        Me.tb수신처메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb수신처메모.Location = New System.Drawing.Point(8, 21)
        Me.tb수신처메모.Name = "11"
        Me.tb수신처메모.Size = New System.Drawing.Size(94, 21)
        Me.tb수신처메모.TabIndex = 1
        Me.tb수신처메모.Text = "12"
        Me.ToolTip1.SetToolTip(Me.tb수신처메모, "13")
        '
        'tb비고사항메모
        '
        Me.tb비고사항메모.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb비고사항메모.Location = New System.Drawing.Point(121, 21)
        Me.tb비고사항메모.Name = "14"
        Me.tb비고사항메모.Size = New System.Drawing.Size(95, 21)
        Me.tb비고사항메모.TabIndex = 2
        Me.tb비고사항메모.Text = "15"
        Me.ToolTip1.SetToolTip(Me.tb비고사항메모, "16")
        '
        'bt가변항목미리보기
        '
        Me.bt가변항목미리보기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt가변항목미리보기.Image = CType(resources.GetObject("17"), System.Drawing.Image)
        Me.bt가변항목미리보기.Location = New System.Drawing.Point(810, 205)
        Me.bt가변항목미리보기.Name = "18"
        Me.bt가변항목미리보기.Size = New System.Drawing.Size(29, 32)
        Me.bt가변항목미리보기.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.bt가변항목미리보기, "19")
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("20"), System.Drawing.Image)
        Me.bt저장.Location = New System.Drawing.Point(781, 205)
        Me.bt저장.Name = "21"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(29, 32)
        Me.bt저장.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.bt저장, "22")
        '
        'bt열기
        '
        Me.bt열기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt열기.Image = CType(resources.GetObject("23"), System.Drawing.Image)
        Me.bt열기.Location = New System.Drawing.Point(752, 205)
        Me.bt열기.Name = "24"
        Me.bt열기.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt열기.Size = New System.Drawing.Size(29, 32)
        Me.bt열기.TabIndex = 78
        Me.ToolTip1.SetToolTip(Me.bt열기, "25")
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.Image = CType(resources.GetObject("26"), System.Drawing.Image)
        Me.bt삭제.Location = New System.Drawing.Point(723, 205)
        Me.bt삭제.Name = "27"
        Me.bt삭제.Size = New System.Drawing.Size(29, 32)
        Me.bt삭제.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.bt삭제, "28")
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("29"), System.Drawing.Image)
        Me.bt상세설명.Location = New System.Drawing.Point(839, 205)
        Me.bt상세설명.Name = "30"
        Me.bt상세설명.Size = New System.Drawing.Size(29, 32)
        Me.bt상세설명.TabIndex = 99
        Me.bt상세설명.TabStop = False
        Me.ToolTip1.SetToolTip(Me.bt상세설명, "31")
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.Image = CType(resources.GetObject("32"), System.Drawing.Image)
        Me.bt검색.Location = New System.Drawing.Point(694, 205)
        Me.bt검색.Name = "33"
        Me.bt검색.Size = New System.Drawing.Size(29, 32)
        Me.bt검색.TabIndex = 100
        Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt검색, "34")
        Me.bt검색.Visible = False
        '
        'bt다시쓰기
        '
        Me.bt다시쓰기.FlatAppearance.BorderSize = 0
        Me.bt다시쓰기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt다시쓰기.Image = CType(resources.GetObject("35"), System.Drawing.Image)
        Me.bt다시쓰기.Location = New System.Drawing.Point(26, 180)
        Me.bt다시쓰기.Name = "36"
        Me.bt다시쓰기.Size = New System.Drawing.Size(80, 27)
        Me.bt다시쓰기.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.bt다시쓰기, "37")
        '
        'tb발신전화콜백
        '
        Me.tb발신전화콜백.Location = New System.Drawing.Point(94, 269)
        Me.tb발신전화콜백.Name = "38"
        Me.tb발신전화콜백.ReadOnly = True
        Me.tb발신전화콜백.Size = New System.Drawing.Size(98, 21)
        Me.tb발신전화콜백.TabIndex = 123
        Me.ToolTip1.SetToolTip(Me.tb발신전화콜백, "39")
        '
        'bt1건미리보기
        '
        Me.bt1건미리보기.FlatAppearance.BorderSize = 0
        Me.bt1건미리보기.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt1건미리보기.Image = CType(resources.GetObject("40"), System.Drawing.Image)
        Me.bt1건미리보기.Location = New System.Drawing.Point(105, 180)
        Me.bt1건미리보기.Name = "41"
        Me.bt1건미리보기.Size = New System.Drawing.Size(82, 27)
        Me.bt1건미리보기.TabIndex = 124
        Me.ToolTip1.SetToolTip(Me.bt1건미리보기, "42")
        '
        'bt새로고침
        '
        Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt새로고침.BackColor = System.Drawing.Color.Transparent
        Me.bt새로고침.Image = CType(resources.GetObject("43"), System.Drawing.Image)
        Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt새로고침.Location = New System.Drawing.Point(595, 16)
        Me.bt새로고침.Name = "44"
        Me.bt새로고침.Size = New System.Drawing.Size(24, 24)
        Me.bt새로고침.TabIndex = 164
        Me.bt새로고침.TabStop = False
        Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt새로고침, "45")
        Me.bt새로고침.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'gbCID
        '
        Me.gbCID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCID.BackColor = System.Drawing.SystemColors.Control
        Me.gbCID.Controls.Add(Me.FpItem)
        Me.gbCID.Controls.Add(Me.bt재로그인)
        Me.gbCID.Controls.Add(Me.tb강제지역번호)
        Me.gbCID.Controls.Add(Me.bt대량SMS)
        Me.gbCID.Controls.Add(Me.bt새로고침)
        Me.gbCID.Controls.Add(Me.bt견적입력)
        Me.gbCID.Controls.Add(Me.cb읽을날짜수)
        Me.gbCID.Controls.Add(Me.txtLoginStateText)
        Me.gbCID.Controls.Add(Me.bt주문서입력)
        Me.gbCID.Controls.Add(Me.bt발신자정보초기화)
        Me.gbCID.Controls.Add(Me.bt거래표입력)
        Me.gbCID.Controls.Add(Me.tb전화걸기2)
        Me.gbCID.Controls.Add(Me.bt전화2)
        Me.gbCID.Controls.Add(Me.bt안서비스도움말)
        Me.gbCID.Controls.Add(Me.tb전화걸기1)
        Me.gbCID.Controls.Add(Me.bt전화1)
        Me.gbCID.Controls.Add(Me.cb위치1)
        Me.gbCID.Controls.Add(Me.bt위치코드1)
        Me.gbCID.Controls.Add(Me.lb지역번호)
        Me.gbCID.Location = New System.Drawing.Point(230, 4)
        Me.gbCID.Name = "46"
        Me.gbCID.Size = New System.Drawing.Size(654, 360)
        Me.gbCID.TabIndex = 101
        Me.gbCID.TabStop = False
        Me.gbCID.Text = "47"
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "48"
        Me.FpItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpItem.BackColor = System.Drawing.SystemColors.Control
        Me.FpItem.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.FpItem.Location = New System.Drawing.Point(8, 64)
        Me.FpItem.Name = "49"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstitem})
        Me.FpItem.Size = New System.Drawing.Size(638, 288)
        Me.FpItem.TabIndex = 100
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("50", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance9
        '
        'lstitem
        '
        Me.lstitem.Reset()
        Me.lstitem.SheetName = "51"
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'lstitem
        '
        Me.lstitem.ColumnCount = 7
        Me.lstitem.RowCount = 0
        Me.lstitem.AutoUpdateNotes = True
        Me.lstitem.ColumnHeader.Cells.Get(0, 0).Value = "52"
        Me.lstitem.ColumnHeader.Cells.Get(0, 1).Value = "53"
        Me.lstitem.ColumnHeader.Cells.Get(0, 2).Value = "54"
        Me.lstitem.ColumnHeader.Cells.Get(0, 3).Value = "55"
        Me.lstitem.ColumnHeader.Cells.Get(0, 4).Value = "56"
        Me.lstitem.ColumnHeader.Cells.Get(0, 5).Value = "57"
        Me.lstitem.ColumnHeader.Cells.Get(0, 6).Value = "58"
        Me.lstitem.Columns.Get(0).Label = "59"
        Me.lstitem.Columns.Get(0).Width = 111.0!
        Me.lstitem.Columns.Get(1).Label = "60"
        Me.lstitem.Columns.Get(1).Width = 89.0!
        Me.lstitem.Columns.Get(2).Label = "61"
        Me.lstitem.Columns.Get(2).Width = 86.0!
        Me.lstitem.Columns.Get(3).Label = "62"
        Me.lstitem.Columns.Get(3).Width = 108.0!
        Me.lstitem.Columns.Get(4).Label = "63"
        Me.lstitem.Columns.Get(4).Width = 2.0!
        Me.lstitem.Columns.Get(5).Label = "64"
        Me.lstitem.Columns.Get(5).Width = 130.0!
        Me.lstitem.Columns.Get(6).Label = "65"
        Me.lstitem.Columns.Get(6).Width = 161.0!
        Me.lstitem.RowHeader.Columns.Default.Resizable = False
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt재로그인
        '
        Me.bt재로그인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt재로그인.Location = New System.Drawing.Point(532, 17)
        Me.bt재로그인.Name = "66"
        Me.bt재로그인.Size = New System.Drawing.Size(61, 23)
        Me.bt재로그인.TabIndex = 109
        Me.bt재로그인.Text = "67"
        '
        'tb강제지역번호
        '
        Me.tb강제지역번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb강제지역번호.Location = New System.Drawing.Point(501, 18)
        Me.tb강제지역번호.Name = "68"
        Me.tb강제지역번호.Size = New System.Drawing.Size(28, 21)
        Me.tb강제지역번호.TabIndex = 165
        '
        'bt대량SMS
        '
        Me.bt대량SMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt대량SMS.Location = New System.Drawing.Point(459, 16)
        Me.bt대량SMS.Name = "69"
        Me.bt대량SMS.Size = New System.Drawing.Size(79, 23)
        Me.bt대량SMS.TabIndex = 167
        Me.bt대량SMS.Text = "70"
        '
        'bt견적입력
        '
        Me.bt견적입력.Location = New System.Drawing.Point(392, 16)
        Me.bt견적입력.Name = "71"
        Me.bt견적입력.Size = New System.Drawing.Size(61, 23)
        Me.bt견적입력.TabIndex = 118
        Me.bt견적입력.Text = "72"
        '
        'cb읽을날짜수
        '
        Me.cb읽을날짜수.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb읽을날짜수.Location = New System.Drawing.Point(94, 40)
        Me.cb읽을날짜수.Name = "73"
        Me.cb읽을날짜수.Size = New System.Drawing.Size(78, 20)
        Me.cb읽을날짜수.TabIndex = 117
        Me.cb읽을날짜수.TabStop = False
        '
        'txtLoginStateText
        '
        Me.txtLoginStateText.AcceptsReturn = True
        Me.txtLoginStateText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLoginStateText.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtLoginStateText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLoginStateText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLoginStateText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLoginStateText.Location = New System.Drawing.Point(392, 42)
        Me.txtLoginStateText.MaxLength = 0
        Me.txtLoginStateText.Name = "74"
        Me.txtLoginStateText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLoginStateText.Size = New System.Drawing.Size(253, 21)
        Me.txtLoginStateText.TabIndex = 116
        Me.txtLoginStateText.Text = "75"
        Me.txtLoginStateText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt주문서입력
        '
        Me.bt주문서입력.Location = New System.Drawing.Point(329, 40)
        Me.bt주문서입력.Name = "76"
        Me.bt주문서입력.Size = New System.Drawing.Size(61, 23)
        Me.bt주문서입력.TabIndex = 108
        Me.bt주문서입력.Text = "77"
        '
        'bt발신자정보초기화
        '
        Me.bt발신자정보초기화.Location = New System.Drawing.Point(8, 40)
        Me.bt발신자정보초기화.Name = "78"
        Me.bt발신자정보초기화.Size = New System.Drawing.Size(82, 23)
        Me.bt발신자정보초기화.TabIndex = 106
        Me.bt발신자정보초기화.Text = "79"
        '
        'bt거래표입력
        '
        Me.bt거래표입력.Location = New System.Drawing.Point(329, 16)
        Me.bt거래표입력.Name = "80"
        Me.bt거래표입력.Size = New System.Drawing.Size(61, 23)
        Me.bt거래표입력.TabIndex = 104
        Me.bt거래표입력.Text = "81"
        '
        'tb전화걸기2
        '
        Me.tb전화걸기2.Location = New System.Drawing.Point(238, 40)
        Me.tb전화걸기2.Name = "82"
        Me.tb전화걸기2.Size = New System.Drawing.Size(88, 21)
        Me.tb전화걸기2.TabIndex = 103
        Me.tb전화걸기2.Text = "83"
        '
        'bt전화2
        '
        Me.bt전화2.Location = New System.Drawing.Point(175, 40)
        Me.bt전화2.Name = "84"
        Me.bt전화2.Size = New System.Drawing.Size(61, 23)
        Me.bt전화2.TabIndex = 102
        Me.bt전화2.Text = "85"
        '
        'tb전화걸기1
        '
        Me.tb전화걸기1.Location = New System.Drawing.Point(238, 16)
        Me.tb전화걸기1.Name = "86"
        Me.tb전화걸기1.Size = New System.Drawing.Size(88, 21)
        Me.tb전화걸기1.TabIndex = 95
        Me.tb전화걸기1.Text = "87"
        '
        'bt전화1
        '
        Me.bt전화1.Location = New System.Drawing.Point(175, 16)
        Me.bt전화1.Name = "88"
        Me.bt전화1.Size = New System.Drawing.Size(61, 23)
        Me.bt전화1.TabIndex = 94
        Me.bt전화1.Text = "89"
        '
        'cb위치1
        '
        Me.cb위치1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb위치1.Location = New System.Drawing.Point(72, 16)
        Me.cb위치1.Name = "90"
        Me.cb위치1.Size = New System.Drawing.Size(100, 20)
        Me.cb위치1.TabIndex = 93
        Me.cb위치1.TabStop = False
        '
        'bt위치코드1
        '
        Me.bt위치코드1.Location = New System.Drawing.Point(8, 16)
        Me.bt위치코드1.Name = "91"
        Me.bt위치코드1.Size = New System.Drawing.Size(61, 23)
        Me.bt위치코드1.TabIndex = 92
        Me.bt위치코드1.Text = "92"
        '
        'lb지역번호
        '
        Me.lb지역번호.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb지역번호.AutoSize = True
        Me.lb지역번호.Location = New System.Drawing.Point(445, 22)
        Me.lb지역번호.Name = "93"
        Me.lb지역번호.Size = New System.Drawing.Size(53, 12)
        Me.lb지역번호.TabIndex = 166
        Me.lb지역번호.Text = "94"
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 2000
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(4, 352)
        Me.TabControl1.Name = "95"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(880, 266)
        Me.TabControl1.TabIndex = 109
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cmd_ClearUserMsg)
        Me.TabPage1.Controls.Add(Me.bt메뉴)
        Me.TabPage1.Controls.Add(Me.lb선택거래처)
        Me.TabPage1.Controls.Add(Me.tb거래처정보)
        Me.TabPage1.Controls.Add(Me.Fp최근거래)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "96"
        Me.TabPage1.Size = New System.Drawing.Size(872, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "97"
        '
        'cmd_ClearUserMsg
        '
        Me.cmd_ClearUserMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_ClearUserMsg.BackColor = System.Drawing.Color.Cyan
        Me.cmd_ClearUserMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_ClearUserMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_ClearUserMsg.Location = New System.Drawing.Point(798, 205)
        Me.cmd_ClearUserMsg.Name = "98"
        Me.cmd_ClearUserMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_ClearUserMsg.Size = New System.Drawing.Size(81, 41)
        Me.cmd_ClearUserMsg.TabIndex = 113
        Me.cmd_ClearUserMsg.Text = "99"
        Me.cmd_ClearUserMsg.UseVisualStyleBackColor = False
        '
        'bt메뉴
        '
        Me.bt메뉴.Location = New System.Drawing.Point(232, 12)
        Me.bt메뉴.Name = "100"
        Me.bt메뉴.Size = New System.Drawing.Size(40, 23)
        Me.bt메뉴.TabIndex = 112
        Me.bt메뉴.Text = "101"
        '
        'lb선택거래처
        '
        Me.lb선택거래처.AutoSize = True
        Me.lb선택거래처.Font = New System.Drawing.Font("102", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb선택거래처.Location = New System.Drawing.Point(12, 16)
        Me.lb선택거래처.Name = "103"
        Me.lb선택거래처.Size = New System.Drawing.Size(15, 13)
        Me.lb선택거래처.TabIndex = 111
        Me.lb선택거래처.Text = "104"
        '
        'tb거래처정보
        '
        Me.tb거래처정보.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb거래처정보.Location = New System.Drawing.Point(8, 44)
        Me.tb거래처정보.Multiline = True
        Me.tb거래처정보.Name = "105"
        Me.tb거래처정보.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tb거래처정보.Size = New System.Drawing.Size(264, 190)
        Me.tb거래처정보.TabIndex = 104
        '
        'Fp최근거래
        '
        Me.Fp최근거래.AccessibleDescription = "106"
        Me.Fp최근거래.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp최근거래.Location = New System.Drawing.Point(276, 4)
        Me.Fp최근거래.Name = "107"
        Me.Fp최근거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp최근거래S})
        Me.Fp최근거래.Size = New System.Drawing.Size(592, 231)
        Me.Fp최근거래.TabIndex = 105
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("108", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp최근거래.TextTipAppearance = TipAppearance8
        '
        'Fp최근거래S
        '
        Me.Fp최근거래S.Reset()
        Me.Fp최근거래S.SheetName = "109"
        Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Fp최근거래S
        '
        Me.Fp최근거래S.RowCount = 0
        Me.Fp최근거래S.AutoUpdateNotes = True
        Me.Fp최근거래S.RowHeader.Columns.Default.Resizable = False
        Me.Fp최근거래S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.tb수신처메모)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.tb비고사항메모)
        Me.TabPage2.Controls.Add(Me.Fp메시지)
        Me.TabPage2.Controls.Add(Me.bt번호추가)
        Me.TabPage2.Controls.Add(Me.lb송신건수)
        Me.TabPage2.Controls.Add(Me.bt가변항목미리보기)
        Me.TabPage2.Controls.Add(Me.bt저장)
        Me.TabPage2.Controls.Add(Me.bt열기)
        Me.TabPage2.Controls.Add(Me.bt삭제)
        Me.TabPage2.Controls.Add(Me.bt상세설명)
        Me.TabPage2.Controls.Add(Me.bt검색)
        Me.TabPage2.Controls.Add(Me.fp)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "110"
        Me.TabPage2.Size = New System.Drawing.Size(872, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "111"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(121, 8)
        Me.Label5.Name = "112"
        Me.Label5.Size = New System.Drawing.Size(69, 12)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "113"
        '
        'Fp메시지
        '
        Me.Fp메시지.AccessibleDescription = "114"
        Me.Fp메시지.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp메시지.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp메시지.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp메시지.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.Fp메시지.Location = New System.Drawing.Point(8, 48)
        Me.Fp메시지.Name = "115"
        Me.Fp메시지.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp메시지.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp메시지S})
        Me.Fp메시지.Size = New System.Drawing.Size(286, 189)
        Me.Fp메시지.TabIndex = 80
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("116", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp메시지.TextTipAppearance = TipAppearance7
        Me.Fp메시지.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'Fp메시지S
        '
        Me.Fp메시지S.Reset()
        Me.Fp메시지S.SheetName = "117"
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'Fp메시지S
        '
        Me.Fp메시지S.ColumnCount = 5
        Me.Fp메시지S.RowCount = 99
        Me.Fp메시지S.AutoUpdateNotes = True
        '
        'TextCellType3
        '
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.Fp메시지S.DefaultStyle.CellType = TextCellType3
        Me.Fp메시지S.DefaultStyle.Locked = False
        Me.Fp메시지S.DefaultStyle.Parent = "118"
        Me.Fp메시지S.RowHeader.Columns.Default.Resizable = False
        Me.Fp메시지S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb송신건수
        '
        Me.lb송신건수.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb송신건수.AutoSize = True
        Me.lb송신건수.Location = New System.Drawing.Point(519, 215)
        Me.lb송신건수.Name = "119"
        Me.lb송신건수.Size = New System.Drawing.Size(29, 12)
        Me.lb송신건수.TabIndex = 45
        Me.lb송신건수.Text = "120"
        '
        'fp
        '
        Me.fp.AccessibleDescription = "121"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.fp.Location = New System.Drawing.Point(300, 3)
        Me.fp.Name = "122"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(567, 200)
        Me.fp.TabIndex = 38
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("123", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance6
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "124"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'fpS
        '
        Me.fpS.ColumnCount = 5
        Me.fpS.RowCount = 10
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtUserMsg
        '
        Me.txtUserMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserMsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUserMsg.Location = New System.Drawing.Point(-1, 514)
        Me.txtUserMsg.Multiline = True
        Me.txtUserMsg.Name = "125"
        Me.txtUserMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUserMsg.Size = New System.Drawing.Size(801, 99)
        Me.txtUserMsg.TabIndex = 112
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm수정, Me.ctm추가, Me.ctm조회, Me.ctm거래처원장, Me.MenuItem1, Me.ctm매출입력, Me.ctm주문입력, Me.ctm예비용, Me.MenuItem2, Me.ctm메시지숨기기, Me.ctm자동갱신})
        '
        'ctm수정
        '
        Me.ctm수정.Index = 0
        Me.ctm수정.Text = "126"
        '
        'ctm추가
        '
        Me.ctm추가.Index = 1
        Me.ctm추가.Text = "127"
        '
        'ctm조회
        '
        Me.ctm조회.Index = 2
        Me.ctm조회.Text = "128"
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 3
        Me.ctm거래처원장.Text = "129"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "130"
        '
        'ctm매출입력
        '
        Me.ctm매출입력.Index = 5
        Me.ctm매출입력.Text = "131"
        '
        'ctm주문입력
        '
        Me.ctm주문입력.Index = 6
        Me.ctm주문입력.Text = "132"
        '
        'ctm예비용
        '
        Me.ctm예비용.Index = 7
        Me.ctm예비용.Text = "133"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 8
        Me.MenuItem2.Text = "134"
        '
        'ctm메시지숨기기
        '
        Me.ctm메시지숨기기.Index = 9
        Me.ctm메시지숨기기.Text = "135"
        '
        'ctm자동갱신
        '
        Me.ctm자동갱신.Index = 10
        Me.ctm자동갱신.Text = "136"
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 12000
        '
        'bt문자일괄발송
        '
        Me.bt문자일괄발송.BackColor = System.Drawing.Color.Black
        Me.bt문자일괄발송.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt문자일괄발송.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt문자일괄발송.ForeColor = System.Drawing.Color.Yellow
        Me.bt문자일괄발송.Location = New System.Drawing.Point(112, 300)
        Me.bt문자일괄발송.Name = "137"
        Me.bt문자일괄발송.Size = New System.Drawing.Size(80, 32)
        Me.bt문자일괄발송.TabIndex = 129
        Me.bt문자일괄발송.Text = "138"
        Me.bt문자일괄발송.UseVisualStyleBackColor = False
        '
        'tb휴대폰번호
        '
        Me.tb휴대폰번호.Location = New System.Drawing.Point(94, 238)
        Me.tb휴대폰번호.Name = "139"
        Me.tb휴대폰번호.Size = New System.Drawing.Size(98, 21)
        Me.tb휴대폰번호.TabIndex = 121
        Me.tb휴대폰번호.Text = "140"
        '
        'bt송신
        '
        Me.bt송신.BackColor = System.Drawing.Color.Black
        Me.bt송신.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt송신.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt송신.ForeColor = System.Drawing.Color.Yellow
        Me.bt송신.Location = New System.Drawing.Point(24, 300)
        Me.bt송신.Name = "141"
        Me.bt송신.Size = New System.Drawing.Size(80, 32)
        Me.bt송신.TabIndex = 128
        Me.bt송신.Text = "142"
        Me.bt송신.UseVisualStyleBackColor = False
        '
        'bt패스워드
        '
        Me.bt패스워드.BackColor = System.Drawing.Color.Black
        Me.bt패스워드.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt패스워드.Location = New System.Drawing.Point(24, 267)
        Me.bt패스워드.Name = "143"
        Me.bt패스워드.Size = New System.Drawing.Size(64, 23)
        Me.bt패스워드.TabIndex = 131
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = "144"
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt패스워드.UseVisualStyleBackColor = False
        '
        'bt아이디
        '
        Me.bt아이디.BackColor = System.Drawing.Color.Black
        Me.bt아이디.FlatAppearance.BorderColor = System.Drawing.Color.Yellow
        Me.bt아이디.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt아이디.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt아이디.Location = New System.Drawing.Point(24, 238)
        Me.bt아이디.Name = "145"
        Me.bt아이디.Size = New System.Drawing.Size(64, 23)
        Me.bt아이디.TabIndex = 130
        Me.bt아이디.TabStop = False
        Me.bt아이디.Text = "146"
        Me.bt아이디.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt아이디.UseVisualStyleBackColor = False
        '
        'ck80자초과복수전송
        '
        Me.ck80자초과복수전송.BackColor = System.Drawing.Color.Black
        Me.ck80자초과복수전송.ForeColor = System.Drawing.Color.Red
        Me.ck80자초과복수전송.Location = New System.Drawing.Point(76, 217)
        Me.ck80자초과복수전송.Name = "147"
        Me.ck80자초과복수전송.Size = New System.Drawing.Size(120, 15)
        Me.ck80자초과복수전송.TabIndex = 126
        Me.ck80자초과복수전송.Text = "148"
        Me.ck80자초과복수전송.UseVisualStyleBackColor = False
        '
        'lb글자수
        '
        Me.lb글자수.BackColor = System.Drawing.Color.White
        Me.lb글자수.Location = New System.Drawing.Point(84, 52)
        Me.lb글자수.Name = "149"
        Me.lb글자수.Size = New System.Drawing.Size(64, 14)
        Me.lb글자수.TabIndex = 125
        Me.lb글자수.Text = "150"
        Me.lb글자수.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb전달내용
        '
        Me.tb전달내용.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb전달내용.Location = New System.Drawing.Point(30, 71)
        Me.tb전달내용.Multiline = True
        Me.tb전달내용.Name = "151"
        Me.tb전달내용.Size = New System.Drawing.Size(156, 98)
        Me.tb전달내용.TabIndex = 122
        Me.tb전달내용.Text = "152"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("153"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 0)
        Me.PictureBox1.Name = "154"
        Me.PictureBox1.Size = New System.Drawing.Size(208, 349)
        Me.PictureBox1.TabIndex = 127
        Me.PictureBox1.TabStop = False
        '
        'SMS_kt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(891, 619)
        Me.Controls.Add(Me.bt다시쓰기)
        Me.Controls.Add(Me.bt문자일괄발송)
        Me.Controls.Add(Me.tb휴대폰번호)
        Me.Controls.Add(Me.tb발신전화콜백)
        Me.Controls.Add(Me.bt1건미리보기)
        Me.Controls.Add(Me.bt송신)
        Me.Controls.Add(Me.bt패스워드)
        Me.Controls.Add(Me.bt아이디)
        Me.Controls.Add(Me.ck80자초과복수전송)
        Me.Controls.Add(Me.lb글자수)
        Me.Controls.Add(Me.tb전달내용)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gbCID)
        Me.Controls.Add(Me.txtUserMsg)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(904, 512)
        Me.Name = "155"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "156"
        Me.gbCID.ResumeLayout(False)
        Me.gbCID.PerformLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Fp최근거래, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp최근거래S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Fp메시지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp메시지S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
