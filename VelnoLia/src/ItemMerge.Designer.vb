<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemMerge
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ItemMerge))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.Fp외부S = New FarPoint.Win.Spread.SheetView
        Me.Fp외부 = New FarPoint.Win.Spread.FpSpread
        Me.bt양식변경 = New System.Windows.Forms.Button
        Me.bt파일불러오기 = New System.Windows.Forms.Button
        Me.bt변환실시 = New System.Windows.Forms.Button
        Me.cb시작행 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.bt전체선택 = New System.Windows.Forms.Button
        Me.cb구분 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt도움말2 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lb우측창에서 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.rd거래처추가등록 = New System.Windows.Forms.RadioButton
        Me.rd코드동일거래처덮어쓰기 = New System.Windows.Forms.RadioButton
        Me.gb변환실시 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.gb본지점 = New System.Windows.Forms.GroupBox
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.rd지점 = New System.Windows.Forms.RadioButton
        Me.rd본사 = New System.Windows.Forms.RadioButton
        Me.ck메일오류체크 = New System.Windows.Forms.CheckBox
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gb변환실시.SuspendLayout()
        Me.gb본지점.SuspendLayout()
        Me.SuspendLayout()
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(6, 44)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(24, 39)
        Me.fp.TabIndex = 85
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp외부S
        '
        Me.Fp외부S.Reset()
        Me.Fp외부S.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp외부S.ColumnCount = 16
        Me.Fp외부S.AutoUpdateNotes = True
        Me.Fp외부S.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부S.DefaultStyle.Locked = False
        Me.Fp외부S.DefaultStyle.Parent = "BaseNumber"
        CType(Me.Fp외부S.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp외부S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Fp외부
        '
        Me.Fp외부.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, "
        Me.Fp외부.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp외부.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp외부.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp외부.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp외부.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp외부.Location = New System.Drawing.Point(248, -1)
        Me.Fp외부.Name = "Fp외부"
        Me.Fp외부.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp외부.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp외부S})
        Me.Fp외부.Size = New System.Drawing.Size(736, 563)
        Me.Fp외부.TabIndex = 86
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp외부.TextTipAppearance = TipAppearance2
        Me.Fp외부.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'bt양식변경
        '
        Me.bt양식변경.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt양식변경.Location = New System.Drawing.Point(52, 20)
        Me.bt양식변경.Name = "bt양식변경"
        Me.bt양식변경.Size = New System.Drawing.Size(133, 29)
        Me.bt양식변경.TabIndex = 87
        Me.bt양식변경.Text = "양식변경"
        '
        'bt파일불러오기
        '
        Me.bt파일불러오기.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt파일불러오기.Image = CType(resources.GetObject("bt파일불러오기.Image"), System.Drawing.Image)
        Me.bt파일불러오기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt파일불러오기.Location = New System.Drawing.Point(52, 43)
        Me.bt파일불러오기.Name = "bt파일불러오기"
        Me.bt파일불러오기.Size = New System.Drawing.Size(133, 29)
        Me.bt파일불러오기.TabIndex = 88
        Me.bt파일불러오기.Text = "파일불러오기"
        '
        'bt변환실시
        '
        Me.bt변환실시.Font = New System.Drawing.Font("굴림", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt변환실시.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt변환실시.Image = CType(resources.GetObject("bt변환실시.Image"), System.Drawing.Image)
        Me.bt변환실시.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt변환실시.Location = New System.Drawing.Point(20, 19)
        Me.bt변환실시.Name = "bt변환실시"
        Me.bt변환실시.Size = New System.Drawing.Size(193, 40)
        Me.bt변환실시.TabIndex = 91
        Me.bt변환실시.Text = "아이템 일괄덮어쓰기"
        '
        'cb시작행
        '
        Me.cb시작행.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb시작행.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cb시작행.Location = New System.Drawing.Point(161, 74)
        Me.cb시작행.Name = "cb시작행"
        Me.cb시작행.Size = New System.Drawing.Size(40, 20)
        Me.cb시작행.TabIndex = 95
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(115, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "시작행"
        '
        'bt전체선택
        '
        Me.bt전체선택.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bt전체선택.Location = New System.Drawing.Point(20, 72)
        Me.bt전체선택.Name = "bt전체선택"
        Me.bt전체선택.Size = New System.Drawing.Size(80, 22)
        Me.bt전체선택.TabIndex = 97
        Me.bt전체선택.Text = "전체선택"
        '
        'cb구분
        '
        Me.cb구분.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb구분.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cb구분.Location = New System.Drawing.Point(20, 36)
        Me.cb구분.Name = "cb구분"
        Me.cb구분.Size = New System.Drawing.Size(198, 20)
        Me.cb구분.TabIndex = 99
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 12)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "거래처 추가등록 일괄변환"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt도움말)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.fp)
        Me.GroupBox1.Controls.Add(Me.bt파일불러오기)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(224, 83)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "원본엑셀업로드"
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.Location = New System.Drawing.Point(190, 44)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(26, 28)
        Me.bt도움말.TabIndex = 158
        Me.bt도움말.TabStop = False
        Me.bt도움말.Text = "  "
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 12)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "양식변경을 통해 아래양식 선행"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bt도움말2)
        Me.GroupBox2.Controls.Add(Me.bt양식변경)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(12, 122)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 60)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "양식(필수)"
        '
        'bt도움말2
        '
        Me.bt도움말2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt도움말2.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말2.Image = CType(resources.GetObject("bt도움말2.Image"), System.Drawing.Image)
        Me.bt도움말2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말2.Location = New System.Drawing.Point(190, 20)
        Me.bt도움말2.Name = "bt도움말2"
        Me.bt도움말2.Size = New System.Drawing.Size(26, 29)
        Me.bt도움말2.TabIndex = 159
        Me.bt도움말2.TabStop = False
        Me.bt도움말2.Text = "  "
        Me.bt도움말2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt도움말2.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.lb우측창에서)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cb시작행)
        Me.GroupBox3.Controls.Add(Me.bt전체선택)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(12, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 100)
        Me.GroupBox3.TabIndex = 102
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "우측창에서(필수)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(18, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 12)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "도매처럼 분가가능업체만"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(18, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(161, 12)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "업로드된 파일에서 아이템"
        '
        'lb우측창에서
        '
        Me.lb우측창에서.AutoSize = True
        Me.lb우측창에서.ForeColor = System.Drawing.Color.Black
        Me.lb우측창에서.Location = New System.Drawing.Point(18, 17)
        Me.lb우측창에서.Name = "lb우측창에서"
        Me.lb우측창에서.Size = New System.Drawing.Size(185, 12)
        Me.lb우측창에서.TabIndex = 104
        Me.lb우측창에서.Text = "우측창에서 선택한 행부터"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ck메일오류체크)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.rd거래처추가등록)
        Me.GroupBox4.Controls.Add(Me.rd코드동일거래처덮어쓰기)
        Me.GroupBox4.Controls.Add(Me.cb구분)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(12, 300)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(224, 103)
        Me.GroupBox4.TabIndex = 102
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "아이템 일괄폭변환 방식"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(160, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "업무구분"
        '
        'rd거래처추가등록
        '
        Me.rd거래처추가등록.AutoSize = True
        Me.rd거래처추가등록.Checked = True
        Me.rd거래처추가등록.ForeColor = System.Drawing.Color.Black
        Me.rd거래처추가등록.Location = New System.Drawing.Point(20, 20)
        Me.rd거래처추가등록.Name = "rd거래처추가등록"
        Me.rd거래처추가등록.Size = New System.Drawing.Size(111, 16)
        Me.rd거래처추가등록.TabIndex = 101
        Me.rd거래처추가등록.TabStop = True
        Me.rd거래처추가등록.Text = "신규 아이템추가"
        Me.rd거래처추가등록.UseVisualStyleBackColor = True
        '
        'rd코드동일거래처덮어쓰기
        '
        Me.rd코드동일거래처덮어쓰기.AutoSize = True
        Me.rd코드동일거래처덮어쓰기.ForeColor = System.Drawing.Color.Black
        Me.rd코드동일거래처덮어쓰기.Location = New System.Drawing.Point(20, 60)
        Me.rd코드동일거래처덮어쓰기.Name = "rd코드동일거래처덮어쓰기"
        Me.rd코드동일거래처덮어쓰기.Size = New System.Drawing.Size(167, 16)
        Me.rd코드동일거래처덮어쓰기.TabIndex = 100
        Me.rd코드동일거래처덮어쓰기.Text = "코드동일 기존아이템수정"
        Me.rd코드동일거래처덮어쓰기.UseVisualStyleBackColor = True
        '
        'gb변환실시
        '
        Me.gb변환실시.Controls.Add(Me.bt변환실시)
        Me.gb변환실시.ForeColor = System.Drawing.Color.Red
        Me.gb변환실시.Location = New System.Drawing.Point(12, 492)
        Me.gb변환실시.Name = "gb변환실시"
        Me.gb변환실시.Size = New System.Drawing.Size(224, 70)
        Me.gb변환실시.TabIndex = 103
        Me.gb변환실시.TabStop = False
        Me.gb변환실시.Text = "일괄변환작업"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(16, 571)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(725, 12)
        Me.Label3.TabIndex = 104
        Me.Label3.Text = "* 재고보고서양식,거래처등록현황을 제외한 양식은 아이템기록 [변환] 을 통해 생성해주셔야 합니다." & _
            "(프로그램 실행후 1회만 진행하시면 됩니다.)"
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        Me.tmFocus.Interval = 200
        '
        'gb본지점
        '
        Me.gb본지점.Controls.Add(Me.cb지점)
        Me.gb본지점.Controls.Add(Me.rd지점)
        Me.gb본지점.Controls.Add(Me.rd본사)
        Me.gb본지점.ForeColor = System.Drawing.Color.Red
        Me.gb본지점.Location = New System.Drawing.Point(12, 409)
        Me.gb본지점.Name = "gb본지점"
        Me.gb본지점.Size = New System.Drawing.Size(224, 77)
        Me.gb본지점.TabIndex = 160
        Me.gb본지점.TabStop = False
        Me.gb본지점.Text = "업로드본사/지점"
        '
        'cb지점
        '
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Location = New System.Drawing.Point(20, 46)
        Me.cb지점.MaxDropDownItems = 20
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(196, 20)
        Me.cb지점.TabIndex = 107
        '
        'rd지점
        '
        Me.rd지점.ForeColor = System.Drawing.Color.Black
        Me.rd지점.Location = New System.Drawing.Point(91, 20)
        Me.rd지점.Name = "rd지점"
        Me.rd지점.Size = New System.Drawing.Size(56, 24)
        Me.rd지점.TabIndex = 109
        Me.rd지점.Text = "지점"
        '
        'rd본사
        '
        Me.rd본사.Checked = True
        Me.rd본사.ForeColor = System.Drawing.Color.Black
        Me.rd본사.Location = New System.Drawing.Point(20, 20)
        Me.rd본사.Name = "rd본사"
        Me.rd본사.Size = New System.Drawing.Size(56, 24)
        Me.rd본사.TabIndex = 108
        Me.rd본사.TabStop = True
        Me.rd본사.Text = "본사"
        '
        'ck메일오류체크
        '
        Me.ck메일오류체크.AutoSize = True
        Me.ck메일오류체크.Checked = True
        Me.ck메일오류체크.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck메일오류체크.ForeColor = System.Drawing.Color.Black
        Me.ck메일오류체크.Location = New System.Drawing.Point(120, 82)
        Me.ck메일오류체크.Name = "ck메일오류체크"
        Me.ck메일오류체크.Size = New System.Drawing.Size(96, 16)
        Me.ck메일오류체크.TabIndex = 103
        Me.ck메일오류체크.Text = "메일오류체크"
        Me.ck메일오류체크.UseVisualStyleBackColor = True
        '
        'ItemMerge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(984, 592)
        Me.Controls.Add(Me.gb본지점)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gb변환실시)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Fp외부)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ItemMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "아이템일괄변환 - 아이템을 일괄변환 피룡"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp외부, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gb변환실시.ResumeLayout(False)
        Me.gb본지점.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp외부S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Fp외부 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt양식변경 As System.Windows.Forms.Button
    Friend WithEvents bt파일불러오기 As System.Windows.Forms.Button
    Friend WithEvents bt변환실시 As System.Windows.Forms.Button
    Friend WithEvents cb시작행 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt전체선택 As System.Windows.Forms.Button
    Friend WithEvents cb구분 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb변환실시 As System.Windows.Forms.GroupBox
    Friend WithEvents rd거래처추가등록 As System.Windows.Forms.RadioButton
    Friend WithEvents rd코드동일거래처덮어쓰기 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lb우측창에서 As System.Windows.Forms.Label
    Friend WithEvents bt도움말 As System.Windows.Forms.Button
    Friend WithEvents bt도움말2 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents gb본지점 As System.Windows.Forms.GroupBox
    Friend WithEvents cb지점 As System.Windows.Forms.ComboBox
    Friend WithEvents rd지점 As System.Windows.Forms.RadioButton
    Friend WithEvents rd본사 As System.Windows.Forms.RadioButton
    Friend WithEvents ck메일오류체크 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
