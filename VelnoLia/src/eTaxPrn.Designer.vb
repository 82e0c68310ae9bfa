<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eTaxPrn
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    Friend WithEvents bt질문자 As System.Windows.Forms.Button
    Friend WithEvents tb패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt패스워드 As System.Windows.Forms.Button
    Friend WithEvents tb새패스워드확인용 As System.Windows.Forms.TextBox
    Friend WithEvents tb새패스워드 As System.Windows.Forms.TextBox
    Friend WithEvents bt계산서열기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt새패스워드확인 As System.Windows.Forms.Button
    Friend WithEvents bt새패스워드 As System.Windows.Forms.Button
    Friend WithEvents ck패스워드변경 As System.Windows.Forms.CheckBox
    Friend WithEvents bt패스워드변경 As System.Windows.Forms.Button
    Friend WithEvents bt검색 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btVAT자동저장 As System.Windows.Forms.Button
    Friend WithEvents cb사업자번호 As System.Windows.Forms.ComboBox
    Friend WithEvents rd매출만 As System.Windows.Forms.RadioButton
    Friend WithEvents rd전체 As System.Windows.Forms.RadioButton
    Friend WithEvents lb최초패스워드 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'resources 아래에 나열된 메소드에 모든 컨트롤 속성을 설정하고 모든 컨트롤을 초기화합니다.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(eTaxPrn))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.bt질문자 = New System.Windows.Forms.Button()
        Me.tb패스워드 = New System.Windows.Forms.TextBox()
        Me.bt패스워드 = New System.Windows.Forms.Button()
        Me.ck패스워드변경 = New System.Windows.Forms.CheckBox()
        Me.bt새패스워드확인 = New System.Windows.Forms.Button()
        Me.tb새패스워드확인용 = New System.Windows.Forms.TextBox()
        Me.tb새패스워드 = New System.Windows.Forms.TextBox()
        Me.bt새패스워드 = New System.Windows.Forms.Button()
        Me.bt계산서열기 = New System.Windows.Forms.Button()
        Me.fp = New FarPoint.Win.Spread.FpSpread()
        Me.fpS = New FarPoint.Win.Spread.SheetView()
        Me.bt패스워드변경 = New System.Windows.Forms.Button()
        Me.bt검색 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lb최초패스워드 = New System.Windows.Forms.Label()
        Me.btVAT자동저장 = New System.Windows.Forms.Button()
        Me.cb사업자번호 = New System.Windows.Forms.ComboBox()
        Me.rd매출만 = New System.Windows.Forms.RadioButton()
        Me.rd전체 = New System.Windows.Forms.RadioButton()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt질문자
        '
        Me.bt질문자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt질문자.Location = New System.Drawing.Point(8, 8)
        Me.bt질문자.Name = "bt질문자"
        Me.bt질문자.Size = New System.Drawing.Size(136, 23)
        Me.bt질문자.TabIndex = 85
        Me.bt질문자.Text = "사업자 주민번호입력"
        Me.bt질문자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tb패스워드
        '
        Me.tb패스워드.Location = New System.Drawing.Point(152, 40)
        Me.tb패스워드.Name = "tb패스워드"
        Me.tb패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb패스워드.Size = New System.Drawing.Size(122, 21)
        Me.tb패스워드.TabIndex = 0
        '
        'bt패스워드
        '
        Me.bt패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt패스워드.Location = New System.Drawing.Point(8, 40)
        Me.bt패스워드.Name = "bt패스워드"
        Me.bt패스워드.Size = New System.Drawing.Size(80, 23)
        Me.bt패스워드.TabIndex = 90
        Me.bt패스워드.TabStop = False
        Me.bt패스워드.Text = "첫화면 패스워드"
        Me.bt패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ck패스워드변경
        '
        Me.ck패스워드변경.BackColor = System.Drawing.Color.Transparent
        Me.ck패스워드변경.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.ck패스워드변경.Location = New System.Drawing.Point(96, 40)
        Me.ck패스워드변경.Name = "ck패스워드변경"
        Me.ck패스워드변경.Size = New System.Drawing.Size(48, 24)
        Me.ck패스워드변경.TabIndex = 89
        Me.ck패스워드변경.Text = "변경"
        Me.ck패스워드변경.UseVisualStyleBackColor = False
        '
        'bt새패스워드확인
        '
        Me.bt새패스워드확인.BackColor = System.Drawing.Color.Black
        Me.bt새패스워드확인.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새패스워드확인.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt새패스워드확인.Location = New System.Drawing.Point(280, 31)
        Me.bt새패스워드확인.Name = "bt새패스워드확인"
        Me.bt새패스워드확인.Size = New System.Drawing.Size(80, 35)
        Me.bt새패스워드확인.TabIndex = 95
        Me.bt새패스워드확인.TabStop = False
        Me.bt새패스워드확인.Text = "새패스워드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "확인용"
        Me.bt새패스워드확인.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt새패스워드확인.UseVisualStyleBackColor = False
        '
        'tb새패스워드확인용
        '
        Me.tb새패스워드확인용.Location = New System.Drawing.Point(368, 40)
        Me.tb새패스워드확인용.Name = "tb새패스워드확인용"
        Me.tb새패스워드확인용.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드확인용.Size = New System.Drawing.Size(96, 21)
        Me.tb새패스워드확인용.TabIndex = 2
        '
        'tb새패스워드
        '
        Me.tb새패스워드.Location = New System.Drawing.Point(368, 8)
        Me.tb새패스워드.Name = "tb새패스워드"
        Me.tb새패스워드.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tb새패스워드.Size = New System.Drawing.Size(96, 21)
        Me.tb새패스워드.TabIndex = 1
        '
        'bt새패스워드
        '
        Me.bt새패스워드.BackColor = System.Drawing.Color.Black
        Me.bt새패스워드.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt새패스워드.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.bt새패스워드.Location = New System.Drawing.Point(280, 7)
        Me.bt새패스워드.Name = "bt새패스워드"
        Me.bt새패스워드.Size = New System.Drawing.Size(80, 23)
        Me.bt새패스워드.TabIndex = 92
        Me.bt새패스워드.TabStop = False
        Me.bt새패스워드.Text = "새패스워드"
        Me.bt새패스워드.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt새패스워드.UseVisualStyleBackColor = False
        '
        'bt계산서열기
        '
        Me.bt계산서열기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt계산서열기.BackColor = System.Drawing.Color.Transparent
        Me.bt계산서열기.Image = CType(resources.GetObject("bt계산서열기.Image"), System.Drawing.Image)
        Me.bt계산서열기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계산서열기.Location = New System.Drawing.Point(678, 6)
        Me.bt계산서열기.Name = "bt계산서열기"
        Me.bt계산서열기.Size = New System.Drawing.Size(103, 56)
        Me.bt계산서열기.TabIndex = 4
        Me.bt계산서열기.Text = "계산서" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    열기"
        Me.bt계산서열기.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt계산서열기.UseVisualStyleBackColor = False
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(8, 85)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(776, 219)
        Me.fp.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance1
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 8
        Me.fpS.RowCount = 10
        Me.fpS.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("BlackSkin", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.fpS.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.fpS.AutoUpdateNotes = True
        CType(Me.fpS.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt패스워드변경
        '
        Me.bt패스워드변경.BackColor = System.Drawing.Color.Transparent
        Me.bt패스워드변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt패스워드변경.Location = New System.Drawing.Point(472, 6)
        Me.bt패스워드변경.Name = "bt패스워드변경"
        Me.bt패스워드변경.Size = New System.Drawing.Size(85, 57)
        Me.bt패스워드변경.TabIndex = 98
        Me.bt패스워드변경.Text = "패스워드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    변경"
        Me.bt패스워드변경.UseVisualStyleBackColor = False
        '
        'bt검색
        '
        Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검색.BackColor = System.Drawing.Color.Transparent
        Me.bt검색.Image = CType(resources.GetObject("bt검색.Image"), System.Drawing.Image)
        Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt검색.Location = New System.Drawing.Point(569, 6)
        Me.bt검색.Name = "bt검색"
        Me.bt검색.Size = New System.Drawing.Size(103, 27)
        Me.bt검색.TabIndex = 99
        Me.bt검색.Text = "    검색"
        Me.bt검색.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 12)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "☞더블클릭하면 상세계산서 가능합니다."
        '
        'lb최초패스워드
        '
        Me.lb최초패스워드.AutoSize = True
        Me.lb최초패스워드.ForeColor = System.Drawing.Color.Red
        Me.lb최초패스워드.Location = New System.Drawing.Point(151, 66)
        Me.lb최초패스워드.Name = "lb최초패스워드"
        Me.lb최초패스워드.Size = New System.Drawing.Size(363, 12)
        Me.lb최초패스워드.TabIndex = 101
        Me.lb최초패스워드.Text = "☞ 최초패스워드는 ""123123"" 입니다 패스워드 변경버턴으로 변경하십시오!!"
        '
        'btVAT자동저장
        '
        Me.btVAT자동저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btVAT자동저장.BackColor = System.Drawing.Color.Transparent
        Me.btVAT자동저장.Image = CType(resources.GetObject("btVAT자동저장.Image"), System.Drawing.Image)
        Me.btVAT자동저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btVAT자동저장.Location = New System.Drawing.Point(569, 36)
        Me.btVAT자동저장.Name = "btVAT자동저장"
        Me.btVAT자동저장.Size = New System.Drawing.Size(103, 27)
        Me.btVAT자동저장.TabIndex = 102
        Me.btVAT자동저장.Text = "VAT 자동저장"
        Me.btVAT자동저장.UseVisualStyleBackColor = False
        '
        'cb사업자번호
        '
        Me.cb사업자번호.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb사업자번호.Location = New System.Drawing.Point(152, 10)
        Me.cb사업자번호.Name = "cb사업자번호"
        Me.cb사업자번호.Size = New System.Drawing.Size(122, 20)
        Me.cb사업자번호.TabIndex = 103
        '
        'rd매출만
        '
        Me.rd매출만.AutoSize = True
        Me.rd매출만.Location = New System.Drawing.Point(618, 65)
        Me.rd매출만.Name = "rd매출만"
        Me.rd매출만.Size = New System.Drawing.Size(59, 16)
        Me.rd매출만.TabIndex = 208
        Me.rd매출만.Text = "매출만"
        Me.rd매출만.UseVisualStyleBackColor = True
        '
        'rd전체
        '
        Me.rd전체.AutoSize = True
        Me.rd전체.Checked = True
        Me.rd전체.Location = New System.Drawing.Point(571, 65)
        Me.rd전체.Name = "rd전체"
        Me.rd전체.Size = New System.Drawing.Size(47, 16)
        Me.rd전체.TabIndex = 207
        Me.rd전체.TabStop = True
        Me.rd전체.Text = "전체"
        Me.rd전체.UseVisualStyleBackColor = True
        '
        'eTaxPrn
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 326)
        Me.Controls.Add(Me.rd매출만)
        Me.Controls.Add(Me.rd전체)
        Me.Controls.Add(Me.cb사업자번호)
        Me.Controls.Add(Me.btVAT자동저장)
        Me.Controls.Add(Me.lb최초패스워드)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt검색)
        Me.Controls.Add(Me.bt패스워드변경)
        Me.Controls.Add(Me.bt계산서열기)
        Me.Controls.Add(Me.tb패스워드)
        Me.Controls.Add(Me.tb새패스워드)
        Me.Controls.Add(Me.tb새패스워드확인용)
        Me.Controls.Add(Me.bt패스워드)
        Me.Controls.Add(Me.ck패스워드변경)
        Me.Controls.Add(Me.bt질문자)
        Me.Controls.Add(Me.bt새패스워드)
        Me.Controls.Add(Me.bt새패스워드확인)
        Me.Controls.Add(Me.fp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 360)
        Me.Name = "eTaxPrn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "전자세금계산서 조회"
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
