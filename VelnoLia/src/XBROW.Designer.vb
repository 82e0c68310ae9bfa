Imports OpenNETCF.Desktop.Communication
Imports System.Management
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Web.Mail
Imports ADOX
Imports System.Net.Json
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports System.IO.File
Imports System.Net.Mail
Imports System.threading

Partial Public Class XBROW
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XBROW))
        Dim tipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt항목조회 = New System.Windows.Forms.Button
        Me.bt확인 = New System.Windows.Forms.Button
        Me.bt항목추가 = New System.Windows.Forms.Button
        Me.bt항목수정 = New System.Windows.Forms.Button
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.ctm거래명세표입력 = New System.Windows.Forms.MenuItem
        Me.ctm휴대폰문자보내기 = New System.Windows.Forms.MenuItem
        Me.ctm거래처원장 = New System.Windows.Forms.MenuItem
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem
        Me.ctm연간거래현황 = New System.Windows.Forms.MenuItem
        Me.KCID전화걸기 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ctm수정 = New System.Windows.Forms.MenuItem
        Me.ctm추가 = New System.Windows.Forms.MenuItem
        Me.ctm조회 = New System.Windows.Forms.MenuItem
        Me.ctm삭제 = New System.Windows.Forms.MenuItem
        Me.ctm제외복구 = New System.Windows.Forms.MenuItem
        Me.ctm복사본만들기 = New System.Windows.Forms.MenuItem
        Me.ctm거래처코드합병 = New System.Windows.Forms.MenuItem
        Me.ctm페이징옵션 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctm중간문자검색 = New System.Windows.Forms.MenuItem
        Me.ctm공란보기 = New System.Windows.Forms.MenuItem
        Me.ctm제외상호보기 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.ctm양식변경 = New System.Windows.Forms.MenuItem
        Me.ctm거래처처리환경 = New System.Windows.Forms.MenuItem
        Me.ctm확인 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.ctm인쇄 = New System.Windows.Forms.MenuItem
        Me.ctm폰트 = New System.Windows.Forms.MenuItem
        Me.ctm멀티커넥션 = New System.Windows.Forms.MenuItem
        Me.ctm딜러라인 = New System.Windows.Forms.MenuItem
        Me.ctm딜러용지승인 = New System.Windows.Forms.MenuItem
        Me.ctm딜러특수업종승인 = New System.Windows.Forms.MenuItem
        Me.gb검색 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tb검색 = New System.Windows.Forms.TextBox
        Me.bt검색 = New System.Windows.Forms.Button
        Me.bt검색법도움말 = New System.Windows.Forms.Button
        Me.bt과거검색이력 = New System.Windows.Forms.Button
        Me.cb검색 = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.lstitem = New FarPoint.Win.Spread.SheetView
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt아래로 = New System.Windows.Forms.Button
        Me.bt위로 = New System.Windows.Forms.Button
        Me.bt최근거래 = New System.Windows.Forms.Button
        Me.ct최근검색처 = New System.Windows.Forms.ContextMenu
        Me.ctm최근검색1 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색2 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색3 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색4 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색5 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색6 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색7 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색8 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색9 = New System.Windows.Forms.MenuItem
        Me.ctm최근검색10 = New System.Windows.Forms.MenuItem
        Me.tabControl = New System.Windows.Forms.TabControl
        Me.tab전체 = New System.Windows.Forms.TabPage
        Me.tab일반 = New System.Windows.Forms.TabPage
        Me.tab통장 = New System.Windows.Forms.TabPage
        Me.tab카드 = New System.Windows.Forms.TabPage
        Me.tab계정 = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnFirst = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        Me.pnPaging = New System.Windows.Forms.Panel
        Me.lbTotalPage = New System.Windows.Forms.TextBox
        Me.tbCurrentPageNum = New System.Windows.Forms.TextBox
        Me.ctm서명조회 = New System.Windows.Forms.MenuItem
        Me.gb검색.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControl.SuspendLayout()
        Me.pnPaging.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt항목조회
        '
        Me.bt항목조회.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt항목조회.BackColor = System.Drawing.Color.Transparent
        Me.bt항목조회.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt항목조회.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt항목조회.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt항목조회.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목조회.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목조회.Font = New System.Drawing.Font(Module1.d, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt항목조회.Image = CType(resources.GetObject(Module1.i), System.Drawing.Image)
        Me.bt항목조회.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt항목조회.Location = New System.Drawing.Point(569, 324)
        Me.bt항목조회.Name = Module1.j
        Me.bt항목조회.Size = New System.Drawing.Size(80, 35)
        Me.bt항목조회.TabIndex = 97
        Me.bt항목조회.Text = Module1.l
        Me.bt항목조회.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt확인.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt확인.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt확인.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.bt확인.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.bt확인.Font = New System.Drawing.Font(Module1.m, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt확인.Image = CType(resources.GetObject(Module1.p), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(736, 281)
        Me.bt확인.Name = Module1.q
        Me.bt확인.Size = New System.Drawing.Size(80, 78)
        Me.bt확인.TabIndex = 91
        Me.bt확인.Text = Module1.t
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'bt항목추가
        '
        Me.bt항목추가.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt항목추가.BackColor = System.Drawing.Color.Transparent
        Me.bt항목추가.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt항목추가.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt항목추가.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt항목추가.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목추가.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목추가.Font = New System.Drawing.Font(Module1.u, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt항목추가.Image = CType(resources.GetObject(Module1.x), System.Drawing.Image)
        Me.bt항목추가.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt항목추가.Location = New System.Drawing.Point(652, 281)
        Me.bt항목추가.Name = Module1.y
        Me.bt항목추가.Size = New System.Drawing.Size(80, 35)
        Me.bt항목추가.TabIndex = 96
        Me.bt항목추가.Text = Module1.aa
        Me.bt항목추가.UseVisualStyleBackColor = False
        '
        'bt항목수정
        '
        Me.bt항목수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt항목수정.BackColor = System.Drawing.Color.Transparent
        Me.bt항목수정.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt항목수정.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt항목수정.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt항목수정.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목수정.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt항목수정.Font = New System.Drawing.Font(Module1.ab, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt항목수정.Image = CType(resources.GetObject(Module1.ad), System.Drawing.Image)
        Me.bt항목수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt항목수정.Location = New System.Drawing.Point(569, 281)
        Me.bt항목수정.Name = Module1.ae
        Me.bt항목수정.Size = New System.Drawing.Size(80, 35)
        Me.bt항목수정.TabIndex = 95
        Me.bt항목수정.Text = Module1.ag
        Me.bt항목수정.UseVisualStyleBackColor = False
        '
        'bt삭제
        '
        Me.bt삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt삭제.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt삭제.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt삭제.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt삭제.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt삭제.Font = New System.Drawing.Font(Module1.ai, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt삭제.ForeColor = System.Drawing.Color.Black
        Me.bt삭제.Image = CType(resources.GetObject(Module1.ak), System.Drawing.Image)
        Me.bt삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt삭제.Location = New System.Drawing.Point(652, 324)
        Me.bt삭제.Name = Module1.al
        Me.bt삭제.Size = New System.Drawing.Size(80, 35)
        Me.bt삭제.TabIndex = 93
        Me.bt삭제.Text = Module1.an
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래명세표입력, Me.ctm휴대폰문자보내기, Me.ctm거래처원장, Me.ctm거래처최근거래, Me.ctm연간거래현황, Me.KCID전화걸기, Me.MenuItem1, Me.ctm수정, Me.ctm추가, Me.ctm조회, Me.ctm삭제, Me.ctm제외복구, Me.ctm복사본만들기, Me.ctm거래처코드합병, Me.ctm페이징옵션, Me.MenuItem2, Me.ctm중간문자검색, Me.ctm공란보기, Me.ctm제외상호보기, Me.MenuItem7, Me.ctm양식변경, Me.ctm거래처처리환경, Me.ctm확인, Me.MenuItem3, Me.ctm인쇄, Me.ctm폰트, Me.ctm멀티커넥션, Me.ctm서명조회, Me.ctm딜러라인, Me.ctm딜러용지승인, Me.ctm딜러특수업종승인})
        '
        'ctm거래명세표입력
        '
        Me.ctm거래명세표입력.Index = 0
        Me.ctm거래명세표입력.Text = Module1.ao
        '
        'ctm휴대폰문자보내기
        '
        Me.ctm휴대폰문자보내기.Index = 1
        Me.ctm휴대폰문자보내기.Text = Module1.ap
        '
        'ctm거래처원장
        '
        Me.ctm거래처원장.Index = 2
        Me.ctm거래처원장.Text = Module1.aq
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 3
        Me.ctm거래처최근거래.Text = Module1.ar
        '
        'ctm연간거래현황
        '
        Me.ctm연간거래현황.Index = 4
        Me.ctm연간거래현황.Text = Module1.au
        '
        'KCID전화걸기
        '
        Me.KCID전화걸기.Index = 5
        Me.KCID전화걸기.Text = Module1.an
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 6
        Me.MenuItem1.Text = Module1.av
        '
        'ctm수정
        '
        Me.ctm수정.Index = 7
        Me.ctm수정.Text = Module1.ah
        '
        'ctm추가
        '
        Me.ctm추가.Index = 8
        Me.ctm추가.Text = Module1.af
        '
        'ctm조회
        '
        Me.ctm조회.Index = 9
        Me.ctm조회.Text = Module1.l
        '
        'ctm삭제
        '
        Me.ctm삭제.Index = 10
        Me.ctm삭제.Text = Module1.ai
        '
        'ctm제외복구
        '
        Me.ctm제외복구.Index = 11
        Me.ctm제외복구.Text = Module1.aw
        '
        'ctm복사본만들기
        '
        Me.ctm복사본만들기.Index = 12
        Me.ctm복사본만들기.Text = Module1.ay
        '
        'ctm거래처코드합병
        '
        Me.ctm거래처코드합병.Index = 13
        Me.ctm거래처코드합병.Text = Module1.az
        '
        'ctm페이징옵션
        '
        Me.ctm페이징옵션.Index = 14
        Me.ctm페이징옵션.Text = Module1.bd
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 15
        Me.MenuItem2.Text = Module1.be
        '
        'ctm중간문자검색
        '
        Me.ctm중간문자검색.Index = 16
        Me.ctm중간문자검색.Text = Module1.bf
        '
        'ctm공란보기
        '
        Me.ctm공란보기.Index = 17
        Me.ctm공란보기.Text = Module1.bh
        '
        'ctm제외상호보기
        '
        Me.ctm제외상호보기.Index = 18
        Me.ctm제외상호보기.Text = Module1.bj
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 19
        Me.MenuItem7.Text = Module1.bl
        '
        'ctm양식변경
        '
        Me.ctm양식변경.Index = 20
        Me.ctm양식변경.Text = Module1.bm
        '
        'ctm거래처처리환경
        '
        Me.ctm거래처처리환경.Index = 21
        Me.ctm거래처처리환경.Text = Module1.bo
        '
        'ctm확인
        '
        Me.ctm확인.Index = 22
        Me.ctm확인.Text = Module1.bq
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 23
        Me.MenuItem3.Text = Module1.br
        '
        'ctm인쇄
        '
        Me.ctm인쇄.Index = 24
        Me.ctm인쇄.Text = Module1.bt
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 25
        Me.ctm폰트.Text = Module1.bv
        '
        'ctm멀티커넥션
        '
        Me.ctm멀티커넥션.Index = 26
        Me.ctm멀티커넥션.Text = Module1.bw
        '
        'ctm딜러라인
        '
        Me.ctm딜러라인.Index = 28
        Me.ctm딜러라인.Text = Module1.by
        '
        'ctm딜러용지승인
        '
        Me.ctm딜러용지승인.Index = 29
        Me.ctm딜러용지승인.Text = Module1.bz
        Me.ctm딜러용지승인.Visible = False
        '
        'ctm딜러특수업종승인
        '
        Me.ctm딜러특수업종승인.Index = 30
        Me.ctm딜러특수업종승인.Text = Module1.ca
        '
        'gb검색
        '
        Me.gb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb검색.BackColor = System.Drawing.Color.Transparent
        Me.gb검색.Controls.Add(Me.Panel1)
        Me.gb검색.Controls.Add(Me.bt검색법도움말)
        Me.gb검색.Controls.Add(Me.bt과거검색이력)
        Me.gb검색.Controls.Add(Me.cb검색)
        Me.gb검색.Font = New System.Drawing.Font(Module1.cb, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb검색.Location = New System.Drawing.Point(5, 279)
        Me.gb검색.Name = Module1.cc
        Me.gb검색.Size = New System.Drawing.Size(216, 80)
        Me.gb검색.TabIndex = 0
        Me.gb검색.TabStop = False
        Me.gb검색.Text = Module1.ce
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.tb검색)
        Me.Panel1.Controls.Add(Me.bt검색)
        Me.Panel1.Location = New System.Drawing.Point(30, 17)
        Me.Panel1.Name = Module1.cg
        Me.Panel1.Size = New System.Drawing.Size(155, 27)
        Me.Panel1.TabIndex = 168
        '
        'tb검색
        '
        Me.tb검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb검색.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb검색.Font = New System.Drawing.Font(Module1.ci, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.Location = New System.Drawing.Point(4, 4)
        Me.tb검색.Name = Module1.ck
        Me.tb검색.Size = New System.Drawing.Size(117, 16)
        Me.tb검색.TabIndex = 0
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(159, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.bt검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt검색.FlatAppearance.BorderSize = 0
        Me.bt검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색.Font = New System.Drawing.Font(Module1.cm, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject(Module1.co), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(125, -1)
        Me.bt검색.Name = Module1.cp
        Me.bt검색.Size = New System.Drawing.Size(28, 26)
        Me.bt검색.TabIndex = 89
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'bt검색법도움말
        '
        Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt검색법도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색법도움말.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.bt검색법도움말.FlatAppearance.BorderSize = 0
        Me.bt검색법도움말.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt검색법도움말.Image = CType(resources.GetObject(Module1.cq), System.Drawing.Image)
        Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.bt검색법도움말.Location = New System.Drawing.Point(185, 20)
        Me.bt검색법도움말.Name = Module1.ct
        Me.bt검색법도움말.Size = New System.Drawing.Size(26, 24)
        Me.bt검색법도움말.TabIndex = 160
        Me.bt검색법도움말.TabStop = False
        Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.bt검색법도움말, Module1.cu)
        Me.bt검색법도움말.UseVisualStyleBackColor = False
        '
        'bt과거검색이력
        '
        Me.bt과거검색이력.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt과거검색이력.FlatAppearance.BorderSize = 0
        Me.bt과거검색이력.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt과거검색이력.Image = CType(resources.GetObject(Module1.cw), System.Drawing.Image)
        Me.bt과거검색이력.Location = New System.Drawing.Point(5, 20)
        Me.bt과거검색이력.Name = Module1.cy
        Me.bt과거검색이력.Size = New System.Drawing.Size(19, 21)
        Me.bt과거검색이력.TabIndex = 161
        Me.ToolTip1.SetToolTip(Me.bt과거검색이력, Module1.db)
        '
        'cb검색
        '
        Me.cb검색.BackColor = System.Drawing.SystemColors.Window
        Me.cb검색.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb검색.Font = New System.Drawing.Font(Module1.dc, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb검색.Location = New System.Drawing.Point(9, 51)
        Me.cb검색.MaxDropDownItems = 20
        Me.cb검색.Name = Module1.dd
        Me.cb검색.Size = New System.Drawing.Size(195, 23)
        Me.cb검색.TabIndex = 93
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = Module1.de
        Me.FpItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FpItem.ContextMenu = Me.ContextMenu1
        Me.FpItem.Location = New System.Drawing.Point(5, 35)
        Me.FpItem.Name = Module1.df
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstitem})
        Me.FpItem.Size = New System.Drawing.Size(811, 240)
        Me.FpItem.TabIndex = 98
        tipAppearance1.BackColor = System.Drawing.SystemColors.Info
        tipAppearance1.Font = New System.Drawing.Font(Module1.dg, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        tipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = tipAppearance1
        '
        'lstitem
        '
        Me.lstitem.Reset()
        Me.lstitem.SheetName = Module1.dh
        '간단한 수식을 사용할 때 Excel과 같은 참조 스타일을 사용합니다.
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstitem.ColumnCount = 7
        Me.lstitem.RowCount = 0
        Me.lstitem.AutoUpdateNotes = True
        Me.lstitem.ColumnHeader.Cells.Get(0, 0).Value = Module1.di
        Me.lstitem.ColumnHeader.Cells.Get(0, 1).Value = Module1.dj
        Me.lstitem.ColumnHeader.Cells.Get(0, 2).Value = Module1.dk
        Me.lstitem.ColumnHeader.Cells.Get(0, 3).Value = Module1.dl
        Me.lstitem.ColumnHeader.Cells.Get(0, 4).Value = Module1.dm
        Me.lstitem.ColumnHeader.Cells.Get(0, 5).Value = Module1.dn
        Me.lstitem.ColumnHeader.Cells.Get(0, 6).Value = Module1.do
        Me.lstitem.RowHeader.Columns.Default.Resizable = False
        Me.lstitem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt도움말.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt도움말.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt도움말.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt도움말.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt도움말.Font = New System.Drawing.Font(Module1.dp, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt도움말.Image = CType(resources.GetObject(Module1.dr), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(486, 281)
        Me.bt도움말.Name = Module1.ds
        Me.bt도움말.Size = New System.Drawing.Size(80, 35)
        Me.bt도움말.TabIndex = 159
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = Module1.du
        Me.ToolTip1.SetToolTip(Me.bt도움말, Module1.dv)
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.Yellow
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'bt아래로
        '
        Me.bt아래로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt아래로.BackColor = System.Drawing.Color.Transparent
        Me.bt아래로.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt아래로.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt아래로.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt아래로.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt아래로.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt아래로.Font = New System.Drawing.Font(Module1.es, 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt아래로.Image = CType(resources.GetObject(Module1.ev), System.Drawing.Image)
        Me.bt아래로.Location = New System.Drawing.Point(448, 324)
        Me.bt아래로.Name = Module1.ex
        Me.bt아래로.Size = New System.Drawing.Size(35, 35)
        Me.bt아래로.TabIndex = 167
        Me.bt아래로.UseVisualStyleBackColor = False
        '
        'bt위로
        '
        Me.bt위로.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt위로.BackColor = System.Drawing.Color.Transparent
        Me.bt위로.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt위로.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt위로.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt위로.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt위로.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt위로.Font = New System.Drawing.Font(Module1.eu, 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt위로.Image = CType(resources.GetObject(Module1.ew), System.Drawing.Image)
        Me.bt위로.Location = New System.Drawing.Point(448, 281)
        Me.bt위로.Name = Module1.ey
        Me.bt위로.Size = New System.Drawing.Size(35, 35)
        Me.bt위로.TabIndex = 166
        Me.bt위로.UseVisualStyleBackColor = False
        '
        'bt최근거래
        '
        Me.bt최근거래.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt최근거래.BackColor = System.Drawing.Color.Transparent
        Me.bt최근거래.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt최근거래.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt최근거래.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.bt최근거래.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt최근거래.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt최근거래.Font = New System.Drawing.Font(Module1.ez, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt최근거래.Image = CType(resources.GetObject(Module1.fb), System.Drawing.Image)
        Me.bt최근거래.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt최근거래.Location = New System.Drawing.Point(486, 324)
        Me.bt최근거래.Name = Module1.fc
        Me.bt최근거래.Size = New System.Drawing.Size(80, 35)
        Me.bt최근거래.TabIndex = 165
        Me.bt최근거래.Text = Module1.fe
        Me.bt최근거래.UseVisualStyleBackColor = False
        '
        'ct최근검색처
        '
        Me.ct최근검색처.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm최근검색1, Me.ctm최근검색2, Me.ctm최근검색3, Me.ctm최근검색4, Me.ctm최근검색5, Me.ctm최근검색6, Me.ctm최근검색7, Me.ctm최근검색8, Me.ctm최근검색9, Me.ctm최근검색10})
        '
        'ctm최근검색1
        '
        Me.ctm최근검색1.Checked = True
        Me.ctm최근검색1.Index = 0
        Me.ctm최근검색1.Text = Module1.ff
        '
        'ctm최근검색2
        '
        Me.ctm최근검색2.Index = 1
        Me.ctm최근검색2.Text = Module1.fg
        '
        'ctm최근검색3
        '
        Me.ctm최근검색3.Index = 2
        Me.ctm최근검색3.Text = Module1.fh
        '
        'ctm최근검색4
        '
        Me.ctm최근검색4.Index = 3
        Me.ctm최근검색4.Text = Module1.fi
        '
        'ctm최근검색5
        '
        Me.ctm최근검색5.Index = 4
        Me.ctm최근검색5.Text = Module1.fj
        '
        'ctm최근검색6
        '
        Me.ctm최근검색6.Index = 5
        Me.ctm최근검색6.Text = Module1.fk
        '
        'ctm최근검색7
        '
        Me.ctm최근검색7.Index = 6
        Me.ctm최근검색7.Text = Module1.fl
        '
        'ctm최근검색8
        '
        Me.ctm최근검색8.Index = 7
        Me.ctm최근검색8.Text = Module1.fm
        '
        'ctm최근검색9
        '
        Me.ctm최근검색9.Index = 8
        Me.ctm최근검색9.Text = Module1.fn
        '
        'ctm최근검색10
        '
        Me.ctm최근검색10.Index = 9
        Me.ctm최근검색10.Text = Module1.fo
        '
        'tabControl
        '
        Me.tabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl.Controls.Add(Me.tab전체)
        Me.tabControl.Controls.Add(Me.tab일반)
        Me.tabControl.Controls.Add(Me.tab통장)
        Me.tabControl.Controls.Add(Me.tab카드)
        Me.tabControl.Controls.Add(Me.tab계정)
        Me.tabControl.Font = New System.Drawing.Font(Module1.fp, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tabControl.Location = New System.Drawing.Point(5, 7)
        Me.tabControl.Name = Module1.fr
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(811, 97)
        Me.tabControl.TabIndex = 168
        '
        'tab전체
        '
        Me.tab전체.BackColor = System.Drawing.Color.Transparent
        Me.tab전체.Font = New System.Drawing.Font(Module1.fu, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab전체.ForeColor = System.Drawing.Color.DarkSalmon
        Me.tab전체.Location = New System.Drawing.Point(4, 26)
        Me.tab전체.Name = Module1.fx
        Me.tab전체.Padding = New System.Windows.Forms.Padding(3)
        Me.tab전체.Size = New System.Drawing.Size(803, 67)
        Me.tab전체.TabIndex = 0
        Me.tab전체.Text = Module1.gb
        '
        'tab일반
        '
        Me.tab일반.Location = New System.Drawing.Point(4, 26)
        Me.tab일반.Name = Module1.gc
        Me.tab일반.Padding = New System.Windows.Forms.Padding(3)
        Me.tab일반.Size = New System.Drawing.Size(803, 67)
        Me.tab일반.TabIndex = 1
        Me.tab일반.Text = Module1.ge
        Me.tab일반.UseVisualStyleBackColor = True
        '
        'tab통장
        '
        Me.tab통장.Location = New System.Drawing.Point(4, 26)
        Me.tab통장.Name = Module1.gg
        Me.tab통장.Padding = New System.Windows.Forms.Padding(3)
        Me.tab통장.Size = New System.Drawing.Size(803, 67)
        Me.tab통장.TabIndex = 2
        Me.tab통장.Text = Module1.gi
        Me.tab통장.UseVisualStyleBackColor = True
        '
        'tab카드
        '
        Me.tab카드.Location = New System.Drawing.Point(4, 26)
        Me.tab카드.Name = Module1.gj
        Me.tab카드.Padding = New System.Windows.Forms.Padding(3)
        Me.tab카드.Size = New System.Drawing.Size(803, 67)
        Me.tab카드.TabIndex = 3
        Me.tab카드.Text = Module1.gl
        Me.tab카드.UseVisualStyleBackColor = True
        '
        'tab계정
        '
        Me.tab계정.Location = New System.Drawing.Point(4, 26)
        Me.tab계정.Name = Module1.gm
        Me.tab계정.Padding = New System.Windows.Forms.Padding(3)
        Me.tab계정.Size = New System.Drawing.Size(803, 67)
        Me.tab계정.TabIndex = 4
        Me.tab계정.Text = Module1.go
        Me.tab계정.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(Module1.gp, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(191, 8)
        Me.Label2.Name = Module1.gq
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 176
        Me.Label2.Text = Module1.gr
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Font = New System.Drawing.Font(Module1.gs, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnNext.Image = CType(resources.GetObject(Module1.gu), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(243, 5)
        Me.btnNext.Name = Module1.gy
        Me.btnNext.Size = New System.Drawing.Size(22, 22)
        Me.btnNext.TabIndex = 175
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPrev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Font = New System.Drawing.Font(Module1.gz, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrev.Image = CType(resources.GetObject(Module1.hb), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(117, 5)
        Me.btnPrev.Name = Module1.hc
        Me.btnPrev.Size = New System.Drawing.Size(22, 22)
        Me.btnPrev.TabIndex = 174
        Me.btnPrev.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.BackColor = System.Drawing.Color.Transparent
        Me.btnFirst.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFirst.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.btnFirst.FlatAppearance.BorderSize = 0
        Me.btnFirst.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnFirst.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnFirst.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFirst.Font = New System.Drawing.Font(Module1.he, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnFirst.Image = CType(resources.GetObject(Module1.hg), System.Drawing.Image)
        Me.btnFirst.Location = New System.Drawing.Point(89, 5)
        Me.btnFirst.Name = Module1.hi
        Me.btnFirst.Size = New System.Drawing.Size(22, 22)
        Me.btnFirst.TabIndex = 179
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.BackColor = System.Drawing.Color.Transparent
        Me.btnLast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnLast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLast.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.btnLast.FlatAppearance.BorderSize = 0
        Me.btnLast.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnLast.FlatAppearance.MouseOverBackColor = System.Drawing.Color.WhiteSmoke
        Me.btnLast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLast.Font = New System.Drawing.Font(Module1.hk, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnLast.Image = CType(resources.GetObject(Module1.hm), System.Drawing.Image)
        Me.btnLast.Location = New System.Drawing.Point(271, 5)
        Me.btnLast.Name = Module1.ho
        Me.btnLast.Size = New System.Drawing.Size(22, 22)
        Me.btnLast.TabIndex = 180
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'pnPaging
        '
        Me.pnPaging.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnPaging.Controls.Add(Me.lbTotalPage)
        Me.pnPaging.Controls.Add(Me.tbCurrentPageNum)
        Me.pnPaging.Controls.Add(Me.btnPrev)
        Me.pnPaging.Controls.Add(Me.btnNext)
        Me.pnPaging.Controls.Add(Me.btnLast)
        Me.pnPaging.Controls.Add(Me.Label2)
        Me.pnPaging.Controls.Add(Me.btnFirst)
        Me.pnPaging.Location = New System.Drawing.Point(507, 3)
        Me.pnPaging.Name = Module1.hq
        Me.pnPaging.Size = New System.Drawing.Size(305, 30)
        Me.pnPaging.TabIndex = 182
        '
        'lbTotalPage
        '
        Me.lbTotalPage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbTotalPage.Font = New System.Drawing.Font(Module1.hr, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lbTotalPage.Location = New System.Drawing.Point(201, 7)
        Me.lbTotalPage.Name = Module1.hs
        Me.lbTotalPage.ReadOnly = True
        Me.lbTotalPage.Size = New System.Drawing.Size(42, 16)
        Me.lbTotalPage.TabIndex = 186
        Me.lbTotalPage.Text = Module1.ht
        Me.lbTotalPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCurrentPageNum
        '
        Me.tbCurrentPageNum.Font = New System.Drawing.Font(Module1.hu, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tbCurrentPageNum.Location = New System.Drawing.Point(145, 4)
        Me.tbCurrentPageNum.Name = Module1.hw
        Me.tbCurrentPageNum.Size = New System.Drawing.Size(42, 23)
        Me.tbCurrentPageNum.TabIndex = 185
        Me.tbCurrentPageNum.Text = Module1.hx
        Me.tbCurrentPageNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ctm서명조회
        '
        Me.ctm서명조회.Index = 27
        Me.ctm서명조회.Text = Module1.bx
        '
        'XBROW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(823, 365)
        Me.Controls.Add(Me.pnPaging)
        Me.Controls.Add(Me.FpItem)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.bt아래로)
        Me.Controls.Add(Me.bt위로)
        Me.Controls.Add(Me.bt최근거래)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.gb검색)
        Me.Controls.Add(Me.bt항목조회)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt항목추가)
        Me.Controls.Add(Me.bt항목수정)
        Me.Controls.Add(Me.bt삭제)
        Me.Icon = CType(resources.GetObject(Module1.hz), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(820, 401)
        Me.Name = Module1.ia
        Me.Text = Module1.ib
        Me.gb검색.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstitem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl.ResumeLayout(False)
        Me.pnPaging.ResumeLayout(False)
        Me.pnPaging.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
