Partial Class Tio전표찾기
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fps As FarPoint.Win.Spread.SheetView
    Public WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ctm거래처최근거래 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm간단한화면구성 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm폰트 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정색상표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctmAS상담표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm선택사원만표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm경비전표표시 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm단가재계산저장 As System.Windows.Forms.MenuItem
    Private WithEvents tm엔터지연 As System.Windows.Forms.Timer
    Friend WithEvents ctm양식변경 As System.Windows.Forms.MenuItem
    Friend WithEvents bt기타 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctm날짜거래처사원변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm견적서복수거래처로일괄등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm발수신변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm제품라벨인쇄 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm선택일괄삭제 As System.Windows.Forms.MenuItem
    Friend WithEvents bt거래표 As System.Windows.Forms.Button
    Friend WithEvents bt출고대장 As System.Windows.Forms.Button
    Friend WithEvents bt예약거래 As System.Windows.Forms.Button
    Friend WithEvents gb검색기간 As System.Windows.Forms.GroupBox
    Friend WithEvents bt내일 As System.Windows.Forms.Button
    Friend WithEvents bt어제 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents tb검색 As System.Windows.Forms.TextBox
    Friend WithEvents cb정렬 As System.Windows.Forms.ComboBox
    Friend WithEvents pn버튼들 As System.Windows.Forms.Panel
    Friend WithEvents gb변경항목선택 As System.Windows.Forms.GroupBox
    Friend WithEvents bt날짜 As System.Windows.Forms.Button
    Friend WithEvents rd거래처변경 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사원변경삭제 As System.Windows.Forms.RadioButton
    Friend WithEvents rd날짜변경복사 As System.Windows.Forms.RadioButton
    Friend WithEvents bt날짜복사 As System.Windows.Forms.Button
    Friend WithEvents bt날짜변경 As System.Windows.Forms.Button
    Friend WithEvents lb날짜로 As System.Windows.Forms.Label
    Friend WithEvents dt변경일자 As System.Windows.Forms.DateTimePicker
    Friend WithEvents bt거래처 As System.Windows.Forms.Button
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents bt거래처변경 As System.Windows.Forms.Button
    Friend WithEvents bt사원삭제 As System.Windows.Forms.Button
    Friend WithEvents bt사원변경 As System.Windows.Forms.Button
    Friend WithEvents gb정렬검색 As System.Windows.Forms.GroupBox
    Friend WithEvents ck개별거래처 As System.Windows.Forms.CheckBox
    Friend WithEvents pn기간 As System.Windows.Forms.Panel
    Friend WithEvents pn내용 As System.Windows.Forms.Panel
	Friend WithEvents ctm거래표_수주만 As System.Windows.Forms.MenuItem
	Friend WithEvents ctm새로고침 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm거래처별자동발주등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm매입처별자동발주등록 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm원격전표전송2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정일괄변경2 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm원격전표전송 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm계정일괄변경 As System.Windows.Forms.MenuItem
    Friend WithEvents ctm확인일괄처리 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tio전표찾기))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt선택 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Fp = New FarPoint.Win.Spread.FpSpread()
        Me.fps = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ctm거래처최근거래 = New System.Windows.Forms.MenuItem()
        Me.ctm간단한화면구성 = New System.Windows.Forms.MenuItem()
        Me.ctm폰트 = New System.Windows.Forms.MenuItem()
        Me.ctm계정색상표시 = New System.Windows.Forms.MenuItem()
        Me.ctmAS상담표시 = New System.Windows.Forms.MenuItem()
        Me.ctm선택사원만표시 = New System.Windows.Forms.MenuItem()
        Me.ctm경비전표표시 = New System.Windows.Forms.MenuItem()
        Me.ctm단가재계산저장 = New System.Windows.Forms.MenuItem()
        Me.ctm매입처별자동발주등록 = New System.Windows.Forms.MenuItem()
        Me.ctm양식변경 = New System.Windows.Forms.MenuItem()
        Me.ctm날짜거래처사원변경 = New System.Windows.Forms.MenuItem()
        Me.ctm견적서복수거래처로일괄등록 = New System.Windows.Forms.MenuItem()
        Me.ctm계정일괄변경 = New System.Windows.Forms.MenuItem()
        Me.ctm계정일괄변경2 = New System.Windows.Forms.MenuItem()
        Me.ctm발수신변경 = New System.Windows.Forms.MenuItem()
        Me.ctm선택일괄삭제 = New System.Windows.Forms.MenuItem()
        Me.ctm확인일괄처리 = New System.Windows.Forms.MenuItem()
        Me.ctm제품라벨인쇄 = New System.Windows.Forms.MenuItem()
        Me.ctm원격전표전송 = New System.Windows.Forms.MenuItem()
        Me.ctm원격전표전송2 = New System.Windows.Forms.MenuItem()
        Me.ctm새로고침 = New System.Windows.Forms.MenuItem()
        Me.tm엔터지연 = New System.Windows.Forms.Timer(Me.components)
        Me.bt기타 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt거래표 = New System.Windows.Forms.Button()
        Me.bt출고대장 = New System.Windows.Forms.Button()
        Me.bt예약거래 = New System.Windows.Forms.Button()
        Me.gb검색기간 = New System.Windows.Forms.GroupBox()
        Me.bt내일 = New System.Windows.Forms.Button()
        Me.bt어제 = New System.Windows.Forms.Button()
        Me.bt오늘 = New System.Windows.Forms.Button()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.tb검색 = New System.Windows.Forms.TextBox()
        Me.cb정렬 = New System.Windows.Forms.ComboBox()
        Me.pn버튼들 = New System.Windows.Forms.Panel()
        Me.gb변경항목선택 = New System.Windows.Forms.GroupBox()
        Me.bt날짜 = New System.Windows.Forms.Button()
        Me.rd거래처변경 = New System.Windows.Forms.RadioButton()
        Me.rd사원변경삭제 = New System.Windows.Forms.RadioButton()
        Me.rd날짜변경복사 = New System.Windows.Forms.RadioButton()
        Me.bt날짜복사 = New System.Windows.Forms.Button()
        Me.bt날짜변경 = New System.Windows.Forms.Button()
        Me.lb날짜로 = New System.Windows.Forms.Label()
        Me.dt변경일자 = New System.Windows.Forms.DateTimePicker()
        Me.bt거래처 = New System.Windows.Forms.Button()
        Me.bt사원 = New System.Windows.Forms.Button()
        Me.tb거래처 = New System.Windows.Forms.TextBox()
        Me.tb사원 = New System.Windows.Forms.TextBox()
        Me.bt거래처변경 = New System.Windows.Forms.Button()
        Me.bt사원삭제 = New System.Windows.Forms.Button()
        Me.bt사원변경 = New System.Windows.Forms.Button()
        Me.gb정렬검색 = New System.Windows.Forms.GroupBox()
        Me.ck개별거래처 = New System.Windows.Forms.CheckBox()
        Me.pn기간 = New System.Windows.Forms.Panel()
        Me.pn내용 = New System.Windows.Forms.Panel()
        Me.ctm거래표_수주만 = New System.Windows.Forms.MenuItem()
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb검색기간.SuspendLayout()
        Me.pn버튼들.SuspendLayout()
        Me.gb변경항목선택.SuspendLayout()
        Me.gb정렬검색.SuspendLayout()
        Me.pn기간.SuspendLayout()
        Me.pn내용.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt선택
        '
        Me.bt선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt선택.BackColor = System.Drawing.Color.Transparent
        Me.bt선택.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt선택.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt선택.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt선택.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt선택.FlatAppearance.BorderSize = 0
        Me.bt선택.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt선택.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt선택.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt선택.ForeColor = System.Drawing.Color.Black
        Me.bt선택.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt선택.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택.Location = New System.Drawing.Point(619, 7)
        Me.bt선택.Name = ""
        Me.bt선택.Size = New System.Drawing.Size(80, 75)
        Me.bt선택.TabIndex = 1
        Me.bt선택.Text = ""
        Me.bt선택.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt취소.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt취소.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt취소.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt취소.FlatAppearance.BorderSize = 0
        Me.bt취소.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt취소.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt취소.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(705, 7)
        Me.bt취소.Name = ""
        Me.bt취소.Size = New System.Drawing.Size(80, 75)
        Me.bt취소.TabIndex = 2
        Me.bt취소.Text = ""
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Fp
        '
        Me.Fp.AccessibleDescription = ""
        Me.Fp.BackColor = System.Drawing.SystemColors.Control
        Me.Fp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fp.Location = New System.Drawing.Point(0, 0)
        Me.Fp.Name = ""
        Me.Fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fps})
        Me.Fp.Size = New System.Drawing.Size(794, 171)
        Me.Fp.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp.TextTipAppearance = TipAppearance1
        '
        'fps
        '
        Me.fps.Reset()
        Me.fps.SheetName = ""
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fps.ColumnCount = 5
        Me.fps.RowCount = 10
        Me.fps.AutoUpdateNotes = True
        Me.fps.RowHeader.Columns.Default.Resizable = False
        Me.fps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm거래처최근거래, Me.ctm간단한화면구성, Me.ctm폰트, Me.ctm계정색상표시, Me.ctmAS상담표시, Me.ctm선택사원만표시, Me.ctm경비전표표시, Me.ctm단가재계산저장, Me.ctm매입처별자동발주등록, Me.ctm양식변경, Me.ctm날짜거래처사원변경, Me.ctm견적서복수거래처로일괄등록, Me.ctm계정일괄변경, Me.ctm계정일괄변경2, Me.ctm발수신변경, Me.ctm선택일괄삭제, Me.ctm확인일괄처리, Me.ctm제품라벨인쇄, Me.ctm원격전표전송, Me.ctm원격전표전송2, Me.ctm거래표_수주만, Me.ctm새로고침})
        '
        'ctm거래처최근거래
        '
        Me.ctm거래처최근거래.Index = 0
        Me.ctm거래처최근거래.Text = ""
        '
        'ctm간단한화면구성
        '
        Me.ctm간단한화면구성.Index = 1
        Me.ctm간단한화면구성.Text = ""
        '
        'ctm폰트
        '
        Me.ctm폰트.Index = 2
        Me.ctm폰트.Text = ""
        '
        'ctm계정색상표시
        '
        Me.ctm계정색상표시.Index = 3
        Me.ctm계정색상표시.Text = ""
        '
        'ctmAS상담표시
        '
        Me.ctmAS상담표시.Index = 4
        Me.ctmAS상담표시.Text = ""
        '
        'ctm선택사원만표시
        '
        Me.ctm선택사원만표시.Index = 5
        Me.ctm선택사원만표시.Text = ""
        '
        'ctm경비전표표시
        '
        Me.ctm경비전표표시.Index = 6
        Me.ctm경비전표표시.Text = ""
        '
        'ctm단가재계산저장
        '
        Me.ctm단가재계산저장.Index = 7
        Me.ctm단가재계산저장.Text = ""
        '
        'ctm매입처별자동발주등록
        '
        Me.ctm매입처별자동발주등록.Index = 8
        Me.ctm매입처별자동발주등록.Text = ""
        '
        'ctm양식변경
        '
        Me.ctm양식변경.Index = 9
        Me.ctm양식변경.Text = ""
        '
        'ctm날짜거래처사원변경
        '
        Me.ctm날짜거래처사원변경.Index = 10
        Me.ctm날짜거래처사원변경.Text = ""
        Me.ctm날짜거래처사원변경.Visible = False
        '
        'ctm견적서복수거래처로일괄등록
        '
        Me.ctm견적서복수거래처로일괄등록.Index = 11
        Me.ctm견적서복수거래처로일괄등록.Text = ""
        '
        'ctm계정일괄변경
        '
        Me.ctm계정일괄변경.Index = 12
        Me.ctm계정일괄변경.Text = ""
        '
        'ctm계정일괄변경2
        '
        Me.ctm계정일괄변경2.Index = 13
        Me.ctm계정일괄변경2.Text = ""
        '
        'ctm발수신변경
        '
        Me.ctm발수신변경.Index = 14
        Me.ctm발수신변경.Text = ""
        '
        'ctm선택일괄삭제
        '
        Me.ctm선택일괄삭제.Index = 15
        Me.ctm선택일괄삭제.Text = ""
        '
        'ctm확인일괄처리
        '
        Me.ctm확인일괄처리.Index = 16
        Me.ctm확인일괄처리.Text = ""
        '
        'ctm제품라벨인쇄
        '
        Me.ctm제품라벨인쇄.Index = 17
        Me.ctm제품라벨인쇄.Text = ""
        '
        'ctm원격전표전송
        '
        Me.ctm원격전표전송.Index = 18
        Me.ctm원격전표전송.Text = ""
        '
        'ctm원격전표전송2
        '
        Me.ctm원격전표전송2.Index = 19
        Me.ctm원격전표전송2.Text = ""
        '
        'ctm새로고침
        '
        Me.ctm새로고침.Index = 21
        Me.ctm새로고침.Text = ""
        '
        'tm엔터지연
        '
        Me.tm엔터지연.Interval = 500
        '
        'bt기타
        '
        Me.bt기타.BackColor = System.Drawing.Color.Transparent
        Me.bt기타.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt기타.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt기타.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt기타.FlatAppearance.BorderSize = 0
        Me.bt기타.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt기타.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt기타.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt기타.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt기타.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt기타.Location = New System.Drawing.Point(12, 46)
        Me.bt기타.Name = ""
        Me.bt기타.Size = New System.Drawing.Size(80, 35)
        Me.bt기타.TabIndex = 128
        Me.bt기타.Text = ""
        Me.bt기타.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 10
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 2
        '
        'bt거래표
        '
        Me.bt거래표.BackColor = System.Drawing.Color.Transparent
        Me.bt거래표.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt거래표.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt거래표.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt거래표.FlatAppearance.BorderSize = 0
        Me.bt거래표.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt거래표.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt거래표.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt거래표.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt거래표.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래표.Location = New System.Drawing.Point(12, 7)
        Me.bt거래표.Name = ""
        Me.bt거래표.Size = New System.Drawing.Size(80, 35)
        Me.bt거래표.TabIndex = 133
        Me.bt거래표.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt거래표, "")
        Me.bt거래표.UseVisualStyleBackColor = False
        '
        'bt출고대장
        '
        Me.bt출고대장.BackColor = System.Drawing.Color.Transparent
        Me.bt출고대장.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt출고대장.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt출고대장.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt출고대장.FlatAppearance.BorderSize = 0
        Me.bt출고대장.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt출고대장.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt출고대장.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt출고대장.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt출고대장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출고대장.Location = New System.Drawing.Point(97, 7)
        Me.bt출고대장.Name = ""
        Me.bt출고대장.Size = New System.Drawing.Size(80, 35)
        Me.bt출고대장.TabIndex = 134
        Me.bt출고대장.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt출고대장, "")
        Me.bt출고대장.UseVisualStyleBackColor = False
        '
        'bt예약거래
        '
        Me.bt예약거래.BackColor = System.Drawing.Color.Transparent
        Me.bt예약거래.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt예약거래.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt예약거래.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt예약거래.FlatAppearance.BorderSize = 0
        Me.bt예약거래.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt예약거래.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt예약거래.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt예약거래.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bt예약거래.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt예약거래.Location = New System.Drawing.Point(97, 46)
        Me.bt예약거래.Name = ""
        Me.bt예약거래.Size = New System.Drawing.Size(80, 35)
        Me.bt예약거래.TabIndex = 135
        Me.bt예약거래.Text = ""
        Me.ToolTip1.SetToolTip(Me.bt예약거래, "")
        Me.bt예약거래.UseVisualStyleBackColor = False
        '
        'gb검색기간
        '
        Me.gb검색기간.Controls.Add(Me.bt내일)
        Me.gb검색기간.Controls.Add(Me.bt어제)
        Me.gb검색기간.Controls.Add(Me.bt오늘)
        Me.gb검색기간.Controls.Add(Me.dt2)
        Me.gb검색기간.Controls.Add(Me.dt1)
        Me.gb검색기간.Controls.Add(Me.Label1)
        Me.gb검색기간.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gb검색기간.Location = New System.Drawing.Point(3, 3)
        Me.gb검색기간.Name = ""
        Me.gb검색기간.Size = New System.Drawing.Size(415, 53)
        Me.gb검색기간.TabIndex = 131
        Me.gb검색기간.TabStop = False
        Me.gb검색기간.Text = ""
        '
        'bt내일
        '
        Me.bt내일.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt내일.Location = New System.Drawing.Point(385, 21)
        Me.bt내일.Name = ""
        Me.bt내일.Size = New System.Drawing.Size(23, 23)
        Me.bt내일.TabIndex = 86
        Me.bt내일.Text = ""
        Me.bt내일.UseVisualStyleBackColor = True
        '
        'bt어제
        '
        Me.bt어제.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt어제.Location = New System.Drawing.Point(315, 21)
        Me.bt어제.Name = ""
        Me.bt어제.Size = New System.Drawing.Size(23, 23)
        Me.bt어제.TabIndex = 85
        Me.bt어제.Text = ""
        Me.bt어제.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(339, 21)
        Me.bt오늘.Name = ""
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 84
        Me.bt오늘.Text = ""
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(170, 22)
        Me.dt2.Name = ""
        Me.dt2.Size = New System.Drawing.Size(141, 22)
        Me.dt2.TabIndex = 59
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(9, 22)
        Me.dt1.Name = ""
        Me.dt1.Size = New System.Drawing.Size(141, 22)
        Me.dt1.TabIndex = 58
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(151, 27)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt검색
        '
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt검색.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt검색.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.bt검색.FlatAppearance.BorderSize = 0
        Me.bt검색.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.bt검색.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.bt검색.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검색.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(710, 10)
        Me.bt검색.Name = ""
        Me.bt검색.Size = New System.Drawing.Size(80, 47)
        Me.bt검색.TabIndex = 39
        Me.bt검색.Text = ""
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'tb검색
        '
        Me.tb검색.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검색.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb검색.Location = New System.Drawing.Point(116, 21)
        Me.tb검색.Name = ""
        Me.tb검색.Size = New System.Drawing.Size(95, 23)
        Me.tb검색.TabIndex = 38
        '
        'cb정렬
        '
        Me.cb정렬.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb정렬.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb정렬.Location = New System.Drawing.Point(6, 21)
        Me.cb정렬.Name = ""
        Me.cb정렬.Size = New System.Drawing.Size(104, 23)
        Me.cb정렬.TabIndex = 37
        '
        'pn버튼들
        '
        Me.pn버튼들.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.pn버튼들.Controls.Add(Me.gb변경항목선택)
        Me.pn버튼들.Controls.Add(Me.bt예약거래)
        Me.pn버튼들.Controls.Add(Me.bt기타)
        Me.pn버튼들.Controls.Add(Me.bt출고대장)
        Me.pn버튼들.Controls.Add(Me.bt거래표)
        Me.pn버튼들.Controls.Add(Me.bt선택)
        Me.pn버튼들.Controls.Add(Me.bt취소)
        Me.pn버튼들.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pn버튼들.Location = New System.Drawing.Point(0, 234)
        Me.pn버튼들.Name = ""
        Me.pn버튼들.Size = New System.Drawing.Size(794, 89)
        Me.pn버튼들.TabIndex = 141
        '
        'gb변경항목선택
        '
        Me.gb변경항목선택.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gb변경항목선택.Controls.Add(Me.bt날짜)
        Me.gb변경항목선택.Controls.Add(Me.rd거래처변경)
        Me.gb변경항목선택.Controls.Add(Me.rd사원변경삭제)
        Me.gb변경항목선택.Controls.Add(Me.rd날짜변경복사)
        Me.gb변경항목선택.Controls.Add(Me.bt날짜복사)
        Me.gb변경항목선택.Controls.Add(Me.bt날짜변경)
        Me.gb변경항목선택.Controls.Add(Me.lb날짜로)
        Me.gb변경항목선택.Controls.Add(Me.dt변경일자)
        Me.gb변경항목선택.Controls.Add(Me.bt거래처)
        Me.gb변경항목선택.Controls.Add(Me.bt사원)
        Me.gb변경항목선택.Controls.Add(Me.tb거래처)
        Me.gb변경항목선택.Controls.Add(Me.tb사원)
        Me.gb변경항목선택.Controls.Add(Me.bt거래처변경)
        Me.gb변경항목선택.Controls.Add(Me.bt사원삭제)
        Me.gb변경항목선택.Controls.Add(Me.bt사원변경)
        Me.gb변경항목선택.Location = New System.Drawing.Point(183, 5)
        Me.gb변경항목선택.Name = ""
        Me.gb변경항목선택.Size = New System.Drawing.Size(353, 74)
        Me.gb변경항목선택.TabIndex = 137
        Me.gb변경항목선택.TabStop = False
        Me.gb변경항목선택.Text = ""
        '
        'bt날짜
        '
        Me.bt날짜.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날짜.Location = New System.Drawing.Point(133, 14)
        Me.bt날짜.Name = ""
        Me.bt날짜.Size = New System.Drawing.Size(82, 26)
        Me.bt날짜.TabIndex = 140
        Me.bt날짜.Text = ""
        '
        'rd거래처변경
        '
        Me.rd거래처변경.AutoSize = True
        Me.rd거래처변경.Location = New System.Drawing.Point(6, 36)
        Me.rd거래처변경.Name = ""
        Me.rd거래처변경.Size = New System.Drawing.Size(83, 16)
        Me.rd거래처변경.TabIndex = 139
        Me.rd거래처변경.TabStop = True
        Me.rd거래처변경.Text = ""
        Me.rd거래처변경.UseVisualStyleBackColor = True
        '
        'rd사원변경삭제
        '
        Me.rd사원변경삭제.AutoSize = True
        Me.rd사원변경삭제.Location = New System.Drawing.Point(6, 56)
        Me.rd사원변경삭제.Name = ""
        Me.rd사원변경삭제.Size = New System.Drawing.Size(101, 16)
        Me.rd사원변경삭제.TabIndex = 138
        Me.rd사원변경삭제.TabStop = True
        Me.rd사원변경삭제.Text = ""
        Me.rd사원변경삭제.UseVisualStyleBackColor = True
        '
        'rd날짜변경복사
        '
        Me.rd날짜변경복사.AutoSize = True
        Me.rd날짜변경복사.Checked = True
        Me.rd날짜변경복사.Location = New System.Drawing.Point(6, 16)
        Me.rd날짜변경복사.Name = ""
        Me.rd날짜변경복사.Size = New System.Drawing.Size(101, 16)
        Me.rd날짜변경복사.TabIndex = 137
        Me.rd날짜변경복사.TabStop = True
        Me.rd날짜변경복사.Text = ""
        Me.rd날짜변경복사.UseVisualStyleBackColor = True
        '
        'bt날짜복사
        '
        Me.bt날짜복사.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날짜복사.Location = New System.Drawing.Point(233, 43)
        Me.bt날짜복사.Name = ""
        Me.bt날짜복사.Size = New System.Drawing.Size(95, 26)
        Me.bt날짜복사.TabIndex = 136
        Me.bt날짜복사.Text = ""
        '
        'bt날짜변경
        '
        Me.bt날짜변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt날짜변경.Location = New System.Drawing.Point(133, 43)
        Me.bt날짜변경.Name = ""
        Me.bt날짜변경.Size = New System.Drawing.Size(82, 26)
        Me.bt날짜변경.TabIndex = 134
        Me.bt날짜변경.Text = ""
        '
        'lb날짜로
        '
        Me.lb날짜로.AutoSize = True
        Me.lb날짜로.Location = New System.Drawing.Point(331, 22)
        Me.lb날짜로.Name = ""
        Me.lb날짜로.Size = New System.Drawing.Size(17, 12)
        Me.lb날짜로.TabIndex = 135
        Me.lb날짜로.Text = ""
        '
        'dt변경일자
        '
        Me.dt변경일자.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt변경일자.CustomFormat = ""
        Me.dt변경일자.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt변경일자.Location = New System.Drawing.Point(233, 17)
        Me.dt변경일자.Name = ""
        Me.dt변경일자.Size = New System.Drawing.Size(95, 21)
        Me.dt변경일자.TabIndex = 133
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(133, 15)
        Me.bt거래처.Name = ""
        Me.bt거래처.Size = New System.Drawing.Size(82, 25)
        Me.bt거래처.TabIndex = 142
        Me.bt거래처.Text = ""
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(133, 15)
        Me.bt사원.Name = ""
        Me.bt사원.Size = New System.Drawing.Size(82, 25)
        Me.bt사원.TabIndex = 141
        Me.bt사원.Text = ""
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(233, 17)
        Me.tb거래처.Name = ""
        Me.tb거래처.Size = New System.Drawing.Size(96, 21)
        Me.tb거래처.TabIndex = 147
        '
        'tb사원
        '
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(233, 17)
        Me.tb사원.Name = ""
        Me.tb사원.Size = New System.Drawing.Size(96, 21)
        Me.tb사원.TabIndex = 146
        '
        'bt거래처변경
        '
        Me.bt거래처변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래처변경.Location = New System.Drawing.Point(233, 43)
        Me.bt거래처변경.Name = ""
        Me.bt거래처변경.Size = New System.Drawing.Size(95, 26)
        Me.bt거래처변경.TabIndex = 145
        Me.bt거래처변경.Text = ""
        '
        'bt사원삭제
        '
        Me.bt사원삭제.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원삭제.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사원삭제.Location = New System.Drawing.Point(233, 43)
        Me.bt사원삭제.Name = ""
        Me.bt사원삭제.Size = New System.Drawing.Size(95, 26)
        Me.bt사원삭제.TabIndex = 144
        Me.bt사원삭제.Text = ""
        '
        'bt사원변경
        '
        Me.bt사원변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt사원변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사원변경.Location = New System.Drawing.Point(133, 42)
        Me.bt사원변경.Name = ""
        Me.bt사원변경.Size = New System.Drawing.Size(82, 26)
        Me.bt사원변경.TabIndex = 143
        Me.bt사원변경.Text = ""
        '
        'gb정렬검색
        '
        Me.gb정렬검색.Controls.Add(Me.ck개별거래처)
        Me.gb정렬검색.Controls.Add(Me.cb정렬)
        Me.gb정렬검색.Controls.Add(Me.tb검색)
        Me.gb정렬검색.Location = New System.Drawing.Point(424, 4)
        Me.gb정렬검색.Name = ""
        Me.gb정렬검색.Size = New System.Drawing.Size(284, 53)
        Me.gb정렬검색.TabIndex = 142
        Me.gb정렬검색.TabStop = False
        Me.gb정렬검색.Text = ""
        '
        'ck개별거래처
        '
        Me.ck개별거래처.Location = New System.Drawing.Point(217, 17)
        Me.ck개별거래처.Name = ""
        Me.ck개별거래처.Size = New System.Drawing.Size(63, 30)
        Me.ck개별거래처.TabIndex = 39
        Me.ck개별거래처.Text = ""
        Me.ck개별거래처.UseVisualStyleBackColor = True
        '
        'pn기간
        '
        Me.pn기간.Controls.Add(Me.gb검색기간)
        Me.pn기간.Controls.Add(Me.gb정렬검색)
        Me.pn기간.Controls.Add(Me.bt검색)
        Me.pn기간.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn기간.Location = New System.Drawing.Point(0, 0)
        Me.pn기간.Name = ""
        Me.pn기간.Size = New System.Drawing.Size(794, 63)
        Me.pn기간.TabIndex = 143
        '
        'pn내용
        '
        Me.pn내용.Controls.Add(Me.Fp)
        Me.pn내용.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn내용.Location = New System.Drawing.Point(0, 63)
        Me.pn내용.Name = ""
        Me.pn내용.Size = New System.Drawing.Size(794, 171)
        Me.pn내용.TabIndex = 144
        '
        'ctm거래표_수주만
        '
        Me.ctm거래표_수주만.Index = 20
        Me.ctm거래표_수주만.Text = ""
        '
        'Tio전표찾기
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(794, 323)
        Me.Controls.Add(Me.pn내용)
        Me.Controls.Add(Me.pn기간)
        Me.Controls.Add(Me.pn버튼들)
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(810, 362)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        CType(Me.Fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb검색기간.ResumeLayout(False)
        Me.pn버튼들.ResumeLayout(False)
        Me.gb변경항목선택.ResumeLayout(False)
        Me.gb변경항목선택.PerformLayout()
        Me.gb정렬검색.ResumeLayout(False)
        Me.gb정렬검색.PerformLayout()
        Me.pn기간.ResumeLayout(False)
        Me.pn내용.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
