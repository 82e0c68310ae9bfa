Partial Class DeskAspPermit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeskAspPermit))
		Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
		Me.FpS = New FarPoint.Win.Spread.SheetView()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.bt삭제 = New System.Windows.Forms.Button()
		Me.bt승인연장 = New System.Windows.Forms.Button()
		Me.bt종료 = New System.Windows.Forms.Button()
		Me.bt승인 = New System.Windows.Forms.Button()
		Me.Fp = New FarPoint.Win.Spread.FpSpread()
		Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
		Me.ctm서비스등록으로검색 = New System.Windows.Forms.MenuItem()
		Me.ctm상호변경 = New System.Windows.Forms.MenuItem()
		Me.ctm당일출고현황 = New System.Windows.Forms.MenuItem()
		Me.ctm당월출고현황 = New System.Windows.Forms.MenuItem()
		Me.ctm전체출고현황 = New System.Windows.Forms.MenuItem()
		Me.bt승인취소 = New System.Windows.Forms.Button()
		Me.Fp세부 = New FarPoint.Win.Spread.FpSpread()
		Me.FpS세부 = New FarPoint.Win.Spread.SheetView()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cb사용기한 = New System.Windows.Forms.ComboBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.up사용자수 = New System.Windows.Forms.NumericUpDown()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.dt1 = New System.Windows.Forms.DateTimePicker()
		Me.cb제품명 = New System.Windows.Forms.ComboBox()
		Me.bt임시승인 = New System.Windows.Forms.Button()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.bt상호명삭제 = New System.Windows.Forms.Button()
		Me.bt제품사업번호변경 = New System.Windows.Forms.Button()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.cb정렬 = New System.Windows.Forms.ComboBox()
		Me.btBIOS정보삭제 = New System.Windows.Forms.Button()
		Me.bt구A가상SN부여 = New System.Windows.Forms.Button()
		Me.btSOS해제 = New System.Windows.Forms.Button()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.dt판매일 = New System.Windows.Forms.DateTimePicker()
		Me.tb판매내역 = New System.Windows.Forms.TextBox()
		Me.bt가상범위삭제 = New System.Windows.Forms.Button()
		Me.bt딜러지정 = New System.Windows.Forms.Button()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.tb가상SN2 = New System.Windows.Forms.TextBox()
		Me.tb가상SN1 = New System.Windows.Forms.TextBox()
		Me.cb딜러지정 = New System.Windows.Forms.ComboBox()
		Me.bt신청일괄삭제 = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.ck아이폰 = New System.Windows.Forms.CheckBox()
		Me.ck안드로이드 = New System.Windows.Forms.CheckBox()
		Me.cb딜러필터 = New System.Windows.Forms.ComboBox()
		Me.ckERPonly = New System.Windows.Forms.CheckBox()
		Me.rd삭제대상 = New System.Windows.Forms.RadioButton()
		Me.rd불용 = New System.Windows.Forms.RadioButton()
		Me.rd무접 = New System.Windows.Forms.RadioButton()
		Me.rd신청 = New System.Windows.Forms.RadioButton()
		Me.rd유효 = New System.Windows.Forms.RadioButton()
		Me.rd전체 = New System.Windows.Forms.RadioButton()
		Me.bt새로고침 = New System.Windows.Forms.Button()
		Me.tb거래처 = New System.Windows.Forms.TextBox()
		Me.bt거래처 = New System.Windows.Forms.Button()
		Me.lb금일접속 = New System.Windows.Forms.Label()
		Me.lb등록업체 = New System.Windows.Forms.Label()
		Me.Button4 = New System.Windows.Forms.Button()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.Splitter1 = New System.Windows.Forms.Splitter()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
		Me.ctm승인취소 = New System.Windows.Forms.MenuItem()
		Me.ctm해당업체만보기 = New System.Windows.Forms.MenuItem()
		Me.ctm삭제 = New System.Windows.Forms.MenuItem()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.bt승인종료 = New System.Windows.Forms.Button()
		CType(Me.FpS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'FpS
		'
		Me.FpS.Reset()
		Me.FpS.SheetName = "Sheet1"
		Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.FpS.AutoUpdateNotes = True
		Me.FpS.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.FpS.DefaultStyle.Locked = False
		Me.FpS.DefaultStyle.Parent = "DataAreaDefault"
		Me.FpS.RowHeader.Columns.Default.Resizable = False
		Me.FpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Button2
		'
		Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Button2.Location = New System.Drawing.Point(164, 16)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(64, 24)
		Me.Button2.TabIndex = 178
		Me.Button2.Text = "상호등록"
		'
		'bt삭제
		'
		Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt삭제.Image = CType(resources.GetObject("bt삭제.Image"), System.Drawing.Image)
		Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt삭제.Location = New System.Drawing.Point(1200, 35)
		Me.bt삭제.Name = "bt삭제"
		Me.bt삭제.Size = New System.Drawing.Size(61, 32)
		Me.bt삭제.TabIndex = 175
		Me.bt삭제.Text = "삭제"
		Me.bt삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'bt승인연장
		'
		Me.bt승인연장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt승인연장.Location = New System.Drawing.Point(1077, 2)
		Me.bt승인연장.Name = "bt승인연장"
		Me.bt승인연장.Size = New System.Drawing.Size(61, 32)
		Me.bt승인연장.TabIndex = 174
		Me.bt승인연장.Text = "승인연장"
		'
		'bt종료
		'
		Me.bt종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
		Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt종료.Location = New System.Drawing.Point(1200, 2)
		Me.bt종료.Name = "bt종료"
		Me.bt종료.Size = New System.Drawing.Size(61, 32)
		Me.bt종료.TabIndex = 168
		Me.bt종료.Text = "종료"
		Me.bt종료.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'bt승인
		'
		Me.bt승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt승인.Location = New System.Drawing.Point(1043, 2)
		Me.bt승인.Name = "bt승인"
		Me.bt승인.Size = New System.Drawing.Size(33, 32)
		Me.bt승인.TabIndex = 166
		Me.bt승인.Text = "승인"
		'
		'Fp
		'
		Me.Fp.AccessibleDescription = "Fp"
		Me.Fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Fp.BackColor = System.Drawing.SystemColors.Control
		Me.Fp.ContextMenu = Me.ContextMenu1
		Me.Fp.Location = New System.Drawing.Point(0, 100)
		Me.Fp.Name = "Fp"
		Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS})
		Me.Fp.Size = New System.Drawing.Size(1265, 268)
		Me.Fp.TabIndex = 169
		TipAppearance2.BackColor = System.Drawing.SystemColors.Info
		TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
		Me.Fp.TextTipAppearance = TipAppearance2
		'
		'ContextMenu1
		'
		Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm서비스등록으로검색, Me.ctm상호변경, Me.ctm당일출고현황, Me.ctm당월출고현황, Me.ctm전체출고현황})
		'
		'ctm서비스등록으로검색
		'
		Me.ctm서비스등록으로검색.Index = 0
		Me.ctm서비스등록으로검색.Text = "서비스등록으로 검색"
		'
		'ctm상호변경
		'
		Me.ctm상호변경.Index = 1
		Me.ctm상호변경.Text = "상호변경"
		'
		'ctm당일출고현황
		'
		Me.ctm당일출고현황.Index = 2
		Me.ctm당일출고현황.Text = "당일출고현황"
		'
		'ctm당월출고현황
		'
		Me.ctm당월출고현황.Index = 3
		Me.ctm당월출고현황.Text = "당월출고현황"
		'
		'ctm전체출고현황
		'
		Me.ctm전체출고현황.Index = 4
		Me.ctm전체출고현황.Text = "전체출고현황"
		'
		'bt승인취소
		'
		Me.bt승인취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt승인취소.Location = New System.Drawing.Point(1138, 35)
		Me.bt승인취소.Name = "bt승인취소"
		Me.bt승인취소.Size = New System.Drawing.Size(61, 32)
		Me.bt승인취소.TabIndex = 170
		Me.bt승인취소.Text = "승인취소"
		'
		'Fp세부
		'
		Me.Fp세부.AccessibleDescription = "Fp"
		Me.Fp세부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Fp세부.BackColor = System.Drawing.SystemColors.Control
		Me.Fp세부.Location = New System.Drawing.Point(0, 0)
		Me.Fp세부.Name = "Fp세부"
		Me.Fp세부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS세부})
		Me.Fp세부.Size = New System.Drawing.Size(1261, 177)
		Me.Fp세부.TabIndex = 177
		TipAppearance1.BackColor = System.Drawing.SystemColors.Info
		TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
		Me.Fp세부.TextTipAppearance = TipAppearance1
		'
		'FpS세부
		'
		Me.FpS세부.Reset()
		Me.FpS세부.SheetName = "Sheet1"
		Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.FpS세부.ColumnCount = 1
		Me.FpS세부.RowCount = 5
		Me.FpS세부.AutoUpdateNotes = True
		Me.FpS세부.ColumnHeader.Cells.Get(0, 0).Value = "사용자명"
		Me.FpS세부.Columns.Get(0).Label = "사용자명"
		Me.FpS세부.Columns.Get(0).Width = 79.0!
		Me.FpS세부.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.FpS세부.DefaultStyle.Locked = False
		Me.FpS세부.DefaultStyle.Parent = "DataAreaDefault"
		Me.FpS세부.RowHeader.Columns.Default.Resizable = False
		Me.FpS세부.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(128, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(29, 12)
		Me.Label2.TabIndex = 188
		Me.Label2.Text = "기간"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cb사용기한
		'
		Me.cb사용기한.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb사용기한.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.cb사용기한.Location = New System.Drawing.Point(80, 16)
		Me.cb사용기한.Name = "cb사용기한"
		Me.cb사용기한.Size = New System.Drawing.Size(48, 24)
		Me.cb사용기한.TabIndex = 187
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(542, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(32, 23)
		Me.Label1.TabIndex = 186
		Me.Label1.Text = "User"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'up사용자수
		'
		Me.up사용자수.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.up사용자수.Location = New System.Drawing.Point(502, 16)
		Me.up사용자수.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
		Me.up사용자수.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
		Me.up사용자수.Name = "up사용자수"
		Me.up사용자수.Size = New System.Drawing.Size(40, 25)
		Me.up사용자수.TabIndex = 185
		Me.up사용자수.Value = New Decimal(New Integer() {2, 0, 0, 0})
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(8, 16)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(64, 24)
		Me.Button1.TabIndex = 184
		Me.Button1.Text = "사업번호"
		'
		'dt1
		'
		Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.dt1.Location = New System.Drawing.Point(232, 16)
		Me.dt1.Name = "dt1"
		Me.dt1.Size = New System.Drawing.Size(152, 26)
		Me.dt1.TabIndex = 183
		'
		'cb제품명
		'
		Me.cb제품명.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb제품명.Font = New System.Drawing.Font("굴림", 12.0!)
		Me.cb제품명.Location = New System.Drawing.Point(396, 16)
		Me.cb제품명.MaxDropDownItems = 100
		Me.cb제품명.Name = "cb제품명"
		Me.cb제품명.Size = New System.Drawing.Size(100, 24)
		Me.cb제품명.TabIndex = 189
		'
		'bt임시승인
		'
		Me.bt임시승인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt임시승인.Location = New System.Drawing.Point(1077, 35)
		Me.bt임시승인.Name = "bt임시승인"
		Me.bt임시승인.Size = New System.Drawing.Size(61, 32)
		Me.bt임시승인.TabIndex = 190
		Me.bt임시승인.Text = "임시승인"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.bt승인종료)
		Me.Panel1.Controls.Add(Me.bt상호명삭제)
		Me.Panel1.Controls.Add(Me.bt제품사업번호변경)
		Me.Panel1.Controls.Add(Me.Label4)
		Me.Panel1.Controls.Add(Me.cb정렬)
		Me.Panel1.Controls.Add(Me.btBIOS정보삭제)
		Me.Panel1.Controls.Add(Me.bt구A가상SN부여)
		Me.Panel1.Controls.Add(Me.btSOS해제)
		Me.Panel1.Controls.Add(Me.GroupBox2)
		Me.Panel1.Controls.Add(Me.bt신청일괄삭제)
		Me.Panel1.Controls.Add(Me.GroupBox1)
		Me.Panel1.Controls.Add(Me.bt새로고침)
		Me.Panel1.Controls.Add(Me.tb거래처)
		Me.Panel1.Controls.Add(Me.bt거래처)
		Me.Panel1.Controls.Add(Me.lb금일접속)
		Me.Panel1.Controls.Add(Me.lb등록업체)
		Me.Panel1.Controls.Add(Me.Button4)
		Me.Panel1.Controls.Add(Me.Button3)
		Me.Panel1.Controls.Add(Me.Fp)
		Me.Panel1.Controls.Add(Me.up사용자수)
		Me.Panel1.Controls.Add(Me.Button1)
		Me.Panel1.Controls.Add(Me.bt승인취소)
		Me.Panel1.Controls.Add(Me.dt1)
		Me.Panel1.Controls.Add(Me.cb제품명)
		Me.Panel1.Controls.Add(Me.bt임시승인)
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Controls.Add(Me.bt종료)
		Me.Panel1.Controls.Add(Me.cb사용기한)
		Me.Panel1.Controls.Add(Me.bt승인)
		Me.Panel1.Controls.Add(Me.Button2)
		Me.Panel1.Controls.Add(Me.bt삭제)
		Me.Panel1.Controls.Add(Me.bt승인연장)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(1265, 368)
		Me.Panel1.TabIndex = 191
		'
		'bt상호명삭제
		'
		Me.bt상호명삭제.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.bt상호명삭제.Location = New System.Drawing.Point(472, 44)
		Me.bt상호명삭제.Name = "bt상호명삭제"
		Me.bt상호명삭제.Size = New System.Drawing.Size(24, 24)
		Me.bt상호명삭제.TabIndex = 209
		Me.bt상호명삭제.Text = "x"
		Me.ToolTip1.SetToolTip(Me.bt상호명삭제, "해당사업자 목록에서 제거")
		'
		'bt제품사업번호변경
		'
		Me.bt제품사업번호변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt제품사업번호변경.Location = New System.Drawing.Point(1015, 67)
		Me.bt제품사업번호변경.Name = "bt제품사업번호변경"
		Me.bt제품사업번호변경.Size = New System.Drawing.Size(61, 32)
		Me.bt제품사업번호변경.TabIndex = 208
		Me.bt제품사업번호변경.Text = "정보변경"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label4.Location = New System.Drawing.Point(542, 55)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(29, 12)
		Me.Label4.TabIndex = 207
		Me.Label4.Text = "정렬"
		'
		'cb정렬
		'
		Me.cb정렬.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb정렬.Location = New System.Drawing.Point(500, 70)
		Me.cb정렬.MaxDropDownItems = 100
		Me.cb정렬.Name = "cb정렬"
		Me.cb정렬.Size = New System.Drawing.Size(72, 20)
		Me.cb정렬.TabIndex = 206
		'
		'btBIOS정보삭제
		'
		Me.btBIOS정보삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btBIOS정보삭제.Location = New System.Drawing.Point(1015, 35)
		Me.btBIOS정보삭제.Name = "btBIOS정보삭제"
		Me.btBIOS정보삭제.Size = New System.Drawing.Size(61, 32)
		Me.btBIOS정보삭제.TabIndex = 205
		Me.btBIOS정보삭제.Text = "BIOS삭제"
		Me.btBIOS정보삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.btBIOS정보삭제, "업체정보에 남아있는 BIOS 정보를 삭제합니다.")
		'
		'bt구A가상SN부여
		'
		Me.bt구A가상SN부여.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt구A가상SN부여.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.bt구A가상SN부여.Location = New System.Drawing.Point(1200, 67)
		Me.bt구A가상SN부여.Name = "bt구A가상SN부여"
		Me.bt구A가상SN부여.Size = New System.Drawing.Size(61, 32)
		Me.bt구A가상SN부여.TabIndex = 204
		Me.bt구A가상SN부여.Text = "구A가상SN"
		Me.ToolTip1.SetToolTip(Me.bt구A가상SN부여, "구A가상SN 입력툴 확인: C:\LORMELIA\구A가상SN입력 툴")
		'
		'btSOS해제
		'
		Me.btSOS해제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btSOS해제.Location = New System.Drawing.Point(1077, 67)
		Me.btSOS해제.Name = "btSOS해제"
		Me.btSOS해제.Size = New System.Drawing.Size(61, 32)
		Me.btSOS해제.TabIndex = 203
		Me.btSOS해제.Text = "SOS해제"
		Me.ToolTip1.SetToolTip(Me.btSOS해제, "SOS 해제 및 임시승인 처리 가능(선택사업번호기준)")
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.dt판매일)
		Me.GroupBox2.Controls.Add(Me.tb판매내역)
		Me.GroupBox2.Controls.Add(Me.bt가상범위삭제)
		Me.GroupBox2.Controls.Add(Me.bt딜러지정)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.tb가상SN2)
		Me.GroupBox2.Controls.Add(Me.tb가상SN1)
		Me.GroupBox2.Controls.Add(Me.cb딜러지정)
		Me.GroupBox2.Location = New System.Drawing.Point(769, 8)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(243, 84)
		Me.GroupBox2.TabIndex = 202
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "다량가상SN일괄부여"
		'
		'dt판매일
		'
		Me.dt판매일.CalendarMonthBackground = System.Drawing.Color.White
		Me.dt판매일.CustomFormat = "yyyy-MM-dd"
		Me.dt판매일.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dt판매일.Location = New System.Drawing.Point(116, 12)
		Me.dt판매일.Name = "dt판매일"
		Me.dt판매일.Size = New System.Drawing.Size(121, 21)
		Me.dt판매일.TabIndex = 210
		'
		'tb판매내역
		'
		Me.tb판매내역.ImeMode = System.Windows.Forms.ImeMode.Hangul
		Me.tb판매내역.Location = New System.Drawing.Point(116, 35)
		Me.tb판매내역.Name = "tb판매내역"
		Me.tb판매내역.Size = New System.Drawing.Size(121, 21)
		Me.tb판매내역.TabIndex = 206
		'
		'bt가상범위삭제
		'
		Me.bt가상범위삭제.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.bt가상범위삭제.Location = New System.Drawing.Point(6, 39)
		Me.bt가상범위삭제.Name = "bt가상범위삭제"
		Me.bt가상범위삭제.Size = New System.Drawing.Size(24, 18)
		Me.bt가상범위삭제.TabIndex = 205
		Me.bt가상범위삭제.Text = "x"
		Me.ToolTip1.SetToolTip(Me.bt가상범위삭제, "가상SN 범위제거")
		'
		'bt딜러지정
		'
		Me.bt딜러지정.Location = New System.Drawing.Point(114, 58)
		Me.bt딜러지정.Name = "bt딜러지정"
		Me.bt딜러지정.Size = New System.Drawing.Size(66, 24)
		Me.bt딜러지정.TabIndex = 203
		Me.bt딜러지정.Text = "지정"
		Me.ToolTip1.SetToolTip(Me.bt딜러지정, "변경된 내용 적용")
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.Label3.Location = New System.Drawing.Point(35, 42)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(77, 12)
		Me.Label3.TabIndex = 203
		Me.Label3.Text = "가상SN 범위"
		'
		'tb가상SN2
		'
		Me.tb가상SN2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb가상SN2.ImeMode = System.Windows.Forms.ImeMode.Hangul
		Me.tb가상SN2.Location = New System.Drawing.Point(60, 59)
		Me.tb가상SN2.Name = "tb가상SN2"
		Me.tb가상SN2.Size = New System.Drawing.Size(48, 22)
		Me.tb가상SN2.TabIndex = 204
		'
		'tb가상SN1
		'
		Me.tb가상SN1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb가상SN1.ImeMode = System.Windows.Forms.ImeMode.Hangul
		Me.tb가상SN1.Location = New System.Drawing.Point(6, 59)
		Me.tb가상SN1.Name = "tb가상SN1"
		Me.tb가상SN1.Size = New System.Drawing.Size(48, 22)
		Me.tb가상SN1.TabIndex = 203
		'
		'cb딜러지정
		'
		Me.cb딜러지정.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb딜러지정.Location = New System.Drawing.Point(6, 13)
		Me.cb딜러지정.MaxDropDownItems = 100
		Me.cb딜러지정.Name = "cb딜러지정"
		Me.cb딜러지정.Size = New System.Drawing.Size(104, 20)
		Me.cb딜러지정.TabIndex = 190
		'
		'bt신청일괄삭제
		'
		Me.bt신청일괄삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt신청일괄삭제.Image = CType(resources.GetObject("bt신청일괄삭제.Image"), System.Drawing.Image)
		Me.bt신청일괄삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt신청일괄삭제.Location = New System.Drawing.Point(1138, 68)
		Me.bt신청일괄삭제.Name = "bt신청일괄삭제"
		Me.bt신청일괄삭제.Size = New System.Drawing.Size(61, 32)
		Me.bt신청일괄삭제.TabIndex = 200
		Me.bt신청일괄삭제.Text = "일괄삭제"
		Me.bt신청일괄삭제.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.bt신청일괄삭제, "선택업체 또는 선택업체가 속한 그룹을 일괄삭제")
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.ck아이폰)
		Me.GroupBox1.Controls.Add(Me.ck안드로이드)
		Me.GroupBox1.Controls.Add(Me.cb딜러필터)
		Me.GroupBox1.Controls.Add(Me.ckERPonly)
		Me.GroupBox1.Controls.Add(Me.rd삭제대상)
		Me.GroupBox1.Controls.Add(Me.rd불용)
		Me.GroupBox1.Controls.Add(Me.rd무접)
		Me.GroupBox1.Controls.Add(Me.rd신청)
		Me.GroupBox1.Controls.Add(Me.rd유효)
		Me.GroupBox1.Controls.Add(Me.rd전체)
		Me.GroupBox1.Location = New System.Drawing.Point(578, 3)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(185, 96)
		Me.GroupBox1.TabIndex = 199
		Me.GroupBox1.TabStop = False
		'
		'ck아이폰
		'
		Me.ck아이폰.AutoSize = True
		Me.ck아이폰.ForeColor = System.Drawing.Color.Black
		Me.ck아이폰.Location = New System.Drawing.Point(125, 69)
		Me.ck아이폰.Name = "ck아이폰"
		Me.ck아이폰.Size = New System.Drawing.Size(60, 16)
		Me.ck아이폰.TabIndex = 213
		Me.ck아이폰.Text = "아이폰"
		Me.ck아이폰.UseVisualStyleBackColor = True
		'
		'ck안드로이드
		'
		Me.ck안드로이드.AutoSize = True
		Me.ck안드로이드.ForeColor = System.Drawing.Color.Black
		Me.ck안드로이드.Location = New System.Drawing.Point(59, 69)
		Me.ck안드로이드.Name = "ck안드로이드"
		Me.ck안드로이드.Size = New System.Drawing.Size(60, 16)
		Me.ck안드로이드.TabIndex = 212
		Me.ck안드로이드.Text = "안드로이드"
		Me.ck안드로이드.UseVisualStyleBackColor = True
		'
		'cb딜러필터
		'
		Me.cb딜러필터.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cb딜러필터.Location = New System.Drawing.Point(108, 11)
		Me.cb딜러필터.MaxDropDownItems = 100
		Me.cb딜러필터.Name = "cb딜러필터"
		Me.cb딜러필터.Size = New System.Drawing.Size(71, 20)
		Me.cb딜러필터.TabIndex = 211
		'
		'ckERPonly
		'
		Me.ckERPonly.AutoSize = True
		Me.ckERPonly.ForeColor = System.Drawing.Color.Blue
		Me.ckERPonly.Location = New System.Drawing.Point(8, 70)
		Me.ckERPonly.Name = "ckERPonly"
		Me.ckERPonly.Size = New System.Drawing.Size(48, 16)
		Me.ckERPonly.TabIndex = 6
		Me.ckERPonly.Text = "ERP"
		Me.ckERPonly.UseVisualStyleBackColor = True
		'
		'rd삭제대상
		'
		Me.rd삭제대상.AutoSize = True
		Me.rd삭제대상.Location = New System.Drawing.Point(59, 48)
		Me.rd삭제대상.Name = "rd삭제대상"
		Me.rd삭제대상.Size = New System.Drawing.Size(59, 16)
		Me.rd삭제대상.TabIndex = 5
		Me.rd삭제대상.Text = "삭제대상"
		Me.ToolTip1.SetToolTip(Me.rd삭제대상, "주기지난 유효/불용등을 삭제대상으로 설정")
		Me.rd삭제대상.UseVisualStyleBackColor = True
		'
		'rd불용
		'
		Me.rd불용.AutoSize = True
		Me.rd불용.Location = New System.Drawing.Point(59, 31)
		Me.rd불용.Name = "rd불용"
		Me.rd불용.Size = New System.Drawing.Size(47, 16)
		Me.rd불용.TabIndex = 4
		Me.rd불용.Text = "불용"
		Me.ToolTip1.SetToolTip(Me.rd불용, "불용업체검색&지정")
		Me.rd불용.UseVisualStyleBackColor = True
		'
		'rd무접
		'
		Me.rd무접.AutoSize = True
		Me.rd무접.Location = New System.Drawing.Point(59, 13)
		Me.rd무접.Name = "rd무접"
		Me.rd무접.Size = New System.Drawing.Size(47, 16)
		Me.rd무접.TabIndex = 3
		Me.rd무접.Text = "무접"
		Me.ToolTip1.SetToolTip(Me.rd무접, "ERP무접속 검색&지정")
		Me.rd무접.UseVisualStyleBackColor = True
		'
		'rd신청
		'
		Me.rd신청.AutoSize = True
		Me.rd신청.Location = New System.Drawing.Point(8, 48)
		Me.rd신청.Name = "rd신청"
		Me.rd신청.Size = New System.Drawing.Size(47, 16)
		Me.rd신청.TabIndex = 2
		Me.rd신청.Text = "신청"
		Me.ToolTip1.SetToolTip(Me.rd신청, "신청업체검색&지정")
		Me.rd신청.UseVisualStyleBackColor = True
		'
		'rd유효
		'
		Me.rd유효.AutoSize = True
		Me.rd유효.Checked = True
		Me.rd유효.ForeColor = System.Drawing.Color.Blue
		Me.rd유효.Location = New System.Drawing.Point(8, 31)
		Me.rd유효.Name = "rd유효"
		Me.rd유효.Size = New System.Drawing.Size(47, 16)
		Me.rd유효.TabIndex = 1
		Me.rd유효.TabStop = True
		Me.rd유효.Text = "유효"
		Me.ToolTip1.SetToolTip(Me.rd유효, "유효업체검색&지정")
		Me.rd유효.UseVisualStyleBackColor = True
		'
		'rd전체
		'
		Me.rd전체.AutoSize = True
		Me.rd전체.Location = New System.Drawing.Point(8, 13)
		Me.rd전체.Name = "rd전체"
		Me.rd전체.Size = New System.Drawing.Size(47, 16)
		Me.rd전체.TabIndex = 0
		Me.rd전체.Text = "전체"
		Me.rd전체.UseVisualStyleBackColor = True
		'
		'bt새로고침
		'
		Me.bt새로고침.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt새로고침.Image = CType(resources.GetObject("bt새로고침.Image"), System.Drawing.Image)
		Me.bt새로고침.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.bt새로고침.Location = New System.Drawing.Point(1015, 3)
		Me.bt새로고침.Name = "bt새로고침"
		Me.bt새로고침.Size = New System.Drawing.Size(22, 32)
		Me.bt새로고침.TabIndex = 197
		Me.bt새로고침.Text = "재검색"
		Me.bt새로고침.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'tb거래처
		'
		Me.tb거래처.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
		Me.tb거래처.Location = New System.Drawing.Point(396, 70)
		Me.tb거래처.Name = "tb거래처"
		Me.tb거래처.Size = New System.Drawing.Size(100, 22)
		Me.tb거래처.TabIndex = 195
		'
		'bt거래처
		'
		Me.bt거래처.Location = New System.Drawing.Point(396, 44)
		Me.bt거래처.Name = "bt거래처"
		Me.bt거래처.Size = New System.Drawing.Size(74, 24)
		Me.bt거래처.TabIndex = 196
		Me.bt거래처.Text = "거래처"
		'
		'lb금일접속
		'
		Me.lb금일접속.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb금일접속.Location = New System.Drawing.Point(80, 79)
		Me.lb금일접속.Name = "lb금일접속"
		Me.lb금일접속.Size = New System.Drawing.Size(310, 20)
		Me.lb금일접속.TabIndex = 194
		Me.lb금일접속.Text = "금일접속:"
		'
		'lb등록업체
		'
		Me.lb등록업체.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.lb등록업체.Location = New System.Drawing.Point(80, 52)
		Me.lb등록업체.Name = "lb등록업체"
		Me.lb등록업체.Size = New System.Drawing.Size(310, 20)
		Me.lb등록업체.TabIndex = 193
		Me.lb등록업체.Text = "등록업체:"
		'
		'Button4
		'
		Me.Button4.Location = New System.Drawing.Point(8, 72)
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(64, 24)
		Me.Button4.TabIndex = 192
		Me.Button4.Text = "@상태정렬"
		'
		'Button3
		'
		Me.Button3.Location = New System.Drawing.Point(8, 44)
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(64, 24)
		Me.Button3.TabIndex = 191
		Me.Button3.Text = "@가나다정렬"
		'
		'Splitter1
		'
		Me.Splitter1.BackColor = System.Drawing.Color.Silver
		Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Splitter1.Location = New System.Drawing.Point(0, 368)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(1265, 3)
		Me.Splitter1.TabIndex = 192
		Me.Splitter1.TabStop = False
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.Fp세부)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(0, 371)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(1265, 175)
		Me.Panel2.TabIndex = 193
		'
		'ContextMenu2
		'
		Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm승인취소, Me.ctm해당업체만보기, Me.ctm삭제})
		'
		'ctm승인취소
		'
		Me.ctm승인취소.Index = 0
		Me.ctm승인취소.Text = "승인취소"
		'
		'ctm해당업체만보기
		'
		Me.ctm해당업체만보기.Index = 1
		Me.ctm해당업체만보기.Text = "해당업체검색"
		'
		'ctm삭제
		'
		Me.ctm삭제.Index = 2
		Me.ctm삭제.Text = "삭제"
		'
		'ToolTip1
		'
		Me.ToolTip1.AutomaticDelay = 1
		Me.ToolTip1.AutoPopDelay = 0
		Me.ToolTip1.InitialDelay = 1
		Me.ToolTip1.ReshowDelay = 0
		Me.ToolTip1.ShowAlways = True
		'
		'bt승인종료
		'
		Me.bt승인종료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.bt승인종료.Location = New System.Drawing.Point(1138, 3)
		Me.bt승인종료.Name = "bt승인종료"
		Me.bt승인종료.Size = New System.Drawing.Size(61, 32)
		Me.bt승인종료.TabIndex = 210
		Me.bt승인종료.Text = "승인종료"
		'
		'DeskAspPermit
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(1265, 546)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.Panel1)
		Me.Name = "DeskAspPermit"
		Me.Text = "DeskAspPermit"
		CType(Me.FpS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Fp세부, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FpS세부, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.up사용자수, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
