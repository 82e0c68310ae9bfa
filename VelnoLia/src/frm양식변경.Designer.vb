<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm양식변경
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
    '코드 편집기를 사용해서는 안됩니다.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm양식변경))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.cb양식 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Fp기본항목 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp기본항목S = New FarPoint.Win.Spread.SheetView()
        Me.tb양식제목 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.bt적용 = New System.Windows.Forms.Button()
        Me.bt디폴트 = New System.Windows.Forms.Button()
        Me.bt취소 = New System.Windows.Forms.Button()
        Me.Fp출력 = New FarPoint.Win.Spread.FpSpread()
        Me.Fp출력S = New FarPoint.Win.Spread.SheetView()
        Me.bt선택 = New System.Windows.Forms.Button()
        Me.bt제외 = New System.Windows.Forms.Button()
        Me.bt다시 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt선택위 = New System.Windows.Forms.Button()
        Me.bt확인 = New System.Windows.Forms.Button()
        Me.lb폭조정안내 = New System.Windows.Forms.Label()
        Me.bt상세설명 = New System.Windows.Forms.Button()
        Me.bt붙여넣기 = New System.Windows.Forms.Button()
        Me.bt복사읽기 = New System.Windows.Forms.Button()
        Me.ck아이디별설정 = New System.Windows.Forms.CheckBox()
        Me.cb아이디 = New System.Windows.Forms.ComboBox()
        Me.bt항목명변경초기화 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Fp기본항목, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp기본항목S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp출력, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp출력S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cb양식
        '
        Me.cb양식.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb양식.Location = New System.Drawing.Point(8, 24)
        Me.cb양식.Name = "cb양식"
        Me.cb양식.Size = New System.Drawing.Size(216, 20)
        Me.cb양식.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cb양식)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "양식선택"
        '
        'Fp기본항목
        '
        Me.Fp기본항목.AccessibleDescription = "Fp기본항목, Sheet1, Row 0, Column 0, "
        Me.Fp기본항목.BackColor = System.Drawing.Color.Aqua
        Me.Fp기본항목.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp기본항목.Location = New System.Drawing.Point(8, 80)
        Me.Fp기본항목.Name = "Fp기본항목"
        Me.Fp기본항목.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp기본항목S})
        Me.Fp기본항목.Size = New System.Drawing.Size(361, 424)
        Me.Fp기본항목.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp기본항목.TextTipAppearance = TipAppearance1
        '
        'Fp기본항목S
        '
        Me.Fp기본항목S.Reset()
        Me.Fp기본항목S.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp기본항목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp기본항목S.ColumnCount = 4
        Me.Fp기본항목S.RowCount = 10
        Me.Fp기본항목S.AutoUpdateNotes = True
        Me.Fp기본항목S.ColumnHeader.Cells.Get(0, 0).Value = "항목명"
        Me.Fp기본항목S.ColumnHeader.Cells.Get(0, 1).Value = "변경항목명"
        Me.Fp기본항목S.ColumnHeader.Cells.Get(0, 2).Value = "폭조절"
        Me.Fp기본항목S.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.Fp기본항목S.Columns.Get(0).CellType = TextCellType1
        Me.Fp기본항목S.Columns.Get(0).Label = "항목명"
        Me.Fp기본항목S.Columns.Get(0).Locked = True
        Me.Fp기본항목S.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp기본항목S.Columns.Get(0).Width = 130.0!
        Me.Fp기본항목S.Columns.Get(1).Label = "변경항목명"
        Me.Fp기본항목S.Columns.Get(1).Width = 130.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 100.0R
        NumberCellType1.MinimumValue = 1.0R
        NumberCellType1.SpinDecimalIncrement = 0.0!
        Me.Fp기본항목S.Columns.Get(2).CellType = NumberCellType1
        Me.Fp기본항목S.Columns.Get(2).Label = "폭조절"
        Me.Fp기본항목S.Columns.Get(2).Locked = True
        Me.Fp기본항목S.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp기본항목S.Columns.Get(2).Width = 44.0!
        Me.Fp기본항목S.Columns.Get(3).Label = "코드"
        Me.Fp기본항목S.Columns.Get(3).Locked = True
        Me.Fp기본항목S.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp기본항목S.Columns.Get(3).Width = 43.0!
        Me.Fp기본항목S.RowHeader.Columns.Default.Resizable = False
        Me.Fp기본항목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb양식제목
        '
        Me.tb양식제목.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb양식제목.Location = New System.Drawing.Point(542, 12)
        Me.tb양식제목.Name = "tb양식제목"
        Me.tb양식제목.Size = New System.Drawing.Size(152, 21)
        Me.tb양식제목.TabIndex = 63
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(470, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(64, 23)
        Me.Button5.TabIndex = 62
        Me.Button5.Text = "양식제목"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt적용
        '
        Me.bt적용.BackColor = System.Drawing.Color.Transparent
        Me.bt적용.Image = CType(resources.GetObject("bt적용.Image"), System.Drawing.Image)
        Me.bt적용.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt적용.Location = New System.Drawing.Point(836, 134)
        Me.bt적용.Name = "bt적용"
        Me.bt적용.Size = New System.Drawing.Size(96, 46)
        Me.bt적용.TabIndex = 65
        Me.bt적용.Text = "적용"
        Me.bt적용.UseVisualStyleBackColor = False
        '
        'bt디폴트
        '
        Me.bt디폴트.BackColor = System.Drawing.Color.Transparent
        Me.bt디폴트.Image = CType(resources.GetObject("bt디폴트.Image"), System.Drawing.Image)
        Me.bt디폴트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt디폴트.Location = New System.Drawing.Point(836, 318)
        Me.bt디폴트.Name = "bt디폴트"
        Me.bt디폴트.Size = New System.Drawing.Size(96, 46)
        Me.bt디폴트.TabIndex = 66
        Me.bt디폴트.Text = "초기양식"
        Me.bt디폴트.UseVisualStyleBackColor = False
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(836, 454)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(96, 46)
        Me.bt취소.TabIndex = 67
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'Fp출력
        '
        Me.Fp출력.AccessibleDescription = "Fp출력, Sheet1, Row 0, Column 0, "
        Me.Fp출력.BackColor = System.Drawing.Color.Aqua
        Me.Fp출력.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.Fp출력.Location = New System.Drawing.Point(470, 80)
        Me.Fp출력.Name = "Fp출력"
        Me.Fp출력.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp출력S})
        Me.Fp출력.Size = New System.Drawing.Size(360, 424)
        Me.Fp출력.TabIndex = 68
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp출력.TextTipAppearance = TipAppearance2
        '
        'Fp출력S
        '
        Me.Fp출력S.Reset()
        Me.Fp출력S.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.Fp출력S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp출력S.ColumnCount = 4
        Me.Fp출력S.RowCount = 10
        Me.Fp출력S.AutoUpdateNotes = True
        Me.Fp출력S.ColumnHeader.Cells.Get(0, 0).Value = "항목명"
        Me.Fp출력S.ColumnHeader.Cells.Get(0, 1).Value = "변경항목명"
        Me.Fp출력S.ColumnHeader.Cells.Get(0, 2).Value = "폭조절"
        Me.Fp출력S.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.Fp출력S.Columns.Get(0).CellType = TextCellType2
        Me.Fp출력S.Columns.Get(0).Label = "항목명"
        Me.Fp출력S.Columns.Get(0).Locked = True
        Me.Fp출력S.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp출력S.Columns.Get(0).Width = 130.0!
        Me.Fp출력S.Columns.Get(1).Label = "변경항목명"
        Me.Fp출력S.Columns.Get(1).Width = 130.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 100.0R
        NumberCellType2.MinimumValue = 1.0R
        NumberCellType2.SpinButton = True
        NumberCellType2.SpinDecimalIncrement = 0.0!
        Me.Fp출력S.Columns.Get(2).CellType = NumberCellType2
        Me.Fp출력S.Columns.Get(2).Label = "폭조절"
        Me.Fp출력S.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp출력S.Columns.Get(2).Width = 44.0!
        Me.Fp출력S.Columns.Get(3).Label = "코드"
        Me.Fp출력S.Columns.Get(3).Locked = True
        Me.Fp출력S.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp출력S.Columns.Get(3).Width = 43.0!
        Me.Fp출력S.RowHeader.Columns.Default.Resizable = False
        Me.Fp출력S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt선택
        '
        Me.bt선택.BackColor = System.Drawing.Color.Transparent
        Me.bt선택.ForeColor = System.Drawing.Color.Blue
        Me.bt선택.Image = CType(resources.GetObject("bt선택.Image"), System.Drawing.Image)
        Me.bt선택.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt선택.Location = New System.Drawing.Point(372, 136)
        Me.bt선택.Name = "bt선택"
        Me.bt선택.Size = New System.Drawing.Size(88, 46)
        Me.bt선택.TabIndex = 69
        Me.bt선택.Text = "선택"
        Me.bt선택.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택.UseVisualStyleBackColor = False
        '
        'bt제외
        '
        Me.bt제외.BackColor = System.Drawing.Color.Transparent
        Me.bt제외.ForeColor = System.Drawing.Color.Red
        Me.bt제외.Image = CType(resources.GetObject("bt제외.Image"), System.Drawing.Image)
        Me.bt제외.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt제외.Location = New System.Drawing.Point(372, 320)
        Me.bt제외.Name = "bt제외"
        Me.bt제외.Size = New System.Drawing.Size(88, 46)
        Me.bt제외.TabIndex = 70
        Me.bt제외.Text = "제외"
        Me.bt제외.UseVisualStyleBackColor = False
        '
        'bt다시
        '
        Me.bt다시.BackColor = System.Drawing.Color.Transparent
        Me.bt다시.Image = CType(resources.GetObject("bt다시.Image"), System.Drawing.Image)
        Me.bt다시.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt다시.Location = New System.Drawing.Point(372, 456)
        Me.bt다시.Name = "bt다시"
        Me.bt다시.Size = New System.Drawing.Size(88, 46)
        Me.bt다시.TabIndex = 71
        Me.bt다시.Text = "다시"
        Me.bt다시.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(470, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(232, 23)
        Me.Button1.TabIndex = 72
        Me.Button1.Text = "출력항목 (순서대로 출력)"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt선택위
        '
        Me.bt선택위.BackColor = System.Drawing.Color.Transparent
        Me.bt선택위.ForeColor = System.Drawing.Color.Blue
        Me.bt선택위.Image = CType(resources.GetObject("bt선택위.Image"), System.Drawing.Image)
        Me.bt선택위.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt선택위.Location = New System.Drawing.Point(372, 80)
        Me.bt선택위.Name = "bt선택위"
        Me.bt선택위.Size = New System.Drawing.Size(88, 46)
        Me.bt선택위.TabIndex = 73
        Me.bt선택위.Text = "위로선택"
        Me.bt선택위.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt선택위.UseVisualStyleBackColor = False
        '
        'bt확인
        '
        Me.bt확인.BackColor = System.Drawing.Color.Transparent
        Me.bt확인.Image = CType(resources.GetObject("bt확인.Image"), System.Drawing.Image)
        Me.bt확인.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt확인.Location = New System.Drawing.Point(836, 80)
        Me.bt확인.Name = "bt확인"
        Me.bt확인.Size = New System.Drawing.Size(96, 46)
        Me.bt확인.TabIndex = 74
        Me.bt확인.Text = "확인"
        Me.bt확인.UseVisualStyleBackColor = False
        '
        'lb폭조정안내
        '
        Me.lb폭조정안내.ForeColor = System.Drawing.Color.Red
        Me.lb폭조정안내.Location = New System.Drawing.Point(662, 516)
        Me.lb폭조정안내.Name = "lb폭조정안내"
        Me.lb폭조정안내.Size = New System.Drawing.Size(279, 26)
        Me.lb폭조정안내.TabIndex = 75
        Me.lb폭조정안내.Text = "폭조절 값은 출력시 각 항목이 차지하는 폭의 비율입니다."
        Me.lb폭조정안내.Visible = False
        '
        'bt상세설명
        '
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt상세설명.Location = New System.Drawing.Point(876, 6)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(56, 43)
        Me.bt상세설명.TabIndex = 155
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "설명"
        Me.bt상세설명.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'bt붙여넣기
        '
        Me.bt붙여넣기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt붙여넣기.BackColor = System.Drawing.Color.Transparent
        Me.bt붙여넣기.Location = New System.Drawing.Point(304, 508)
        Me.bt붙여넣기.Name = "bt붙여넣기"
        Me.bt붙여넣기.Size = New System.Drawing.Size(64, 40)
        Me.bt붙여넣기.TabIndex = 159
        Me.bt붙여넣기.Text = "붙여넣기"
        Me.bt붙여넣기.UseVisualStyleBackColor = False
        '
        'bt복사읽기
        '
        Me.bt복사읽기.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt복사읽기.BackColor = System.Drawing.Color.Transparent
        Me.bt복사읽기.Location = New System.Drawing.Point(240, 508)
        Me.bt복사읽기.Name = "bt복사읽기"
        Me.bt복사읽기.Size = New System.Drawing.Size(64, 40)
        Me.bt복사읽기.TabIndex = 158
        Me.bt복사읽기.Text = "복사"
        Me.bt복사읽기.UseVisualStyleBackColor = False
        '
        'ck아이디별설정
        '
        Me.ck아이디별설정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck아이디별설정.Location = New System.Drawing.Point(142, 513)
        Me.ck아이디별설정.Name = "ck아이디별설정"
        Me.ck아이디별설정.Size = New System.Drawing.Size(48, 34)
        Me.ck아이디별설정.TabIndex = 157
        Me.ck아이디별설정.Text = "ID별"
        '
        'cb아이디
        '
        Me.cb아이디.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb아이디.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb아이디.Location = New System.Drawing.Point(8, 519)
        Me.cb아이디.MaxDropDownItems = 20
        Me.cb아이디.Name = "cb아이디"
        Me.cb아이디.Size = New System.Drawing.Size(128, 20)
        Me.cb아이디.TabIndex = 156
        '
        'bt항목명변경초기화
        '
        Me.bt항목명변경초기화.BackColor = System.Drawing.Color.Transparent
        Me.bt항목명변경초기화.Image = CType(resources.GetObject("bt항목명변경초기화.Image"), System.Drawing.Image)
        Me.bt항목명변경초기화.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt항목명변경초기화.Location = New System.Drawing.Point(836, 370)
        Me.bt항목명변경초기화.Name = "bt항목명변경초기화"
        Me.bt항목명변경초기화.Size = New System.Drawing.Size(96, 46)
        Me.bt항목명변경초기화.TabIndex = 160
        Me.bt항목명변경초기화.Text = "항목명초기화"
        Me.bt항목명변경초기화.UseVisualStyleBackColor = False
        '
        'frm양식변경
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(938, 551)
        Me.Controls.Add(Me.bt항목명변경초기화)
        Me.Controls.Add(Me.bt붙여넣기)
        Me.Controls.Add(Me.bt복사읽기)
        Me.Controls.Add(Me.ck아이디별설정)
        Me.Controls.Add(Me.cb아이디)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.lb폭조정안내)
        Me.Controls.Add(Me.tb양식제목)
        Me.Controls.Add(Me.bt확인)
        Me.Controls.Add(Me.bt선택위)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt다시)
        Me.Controls.Add(Me.bt제외)
        Me.Controls.Add(Me.bt선택)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt디폴트)
        Me.Controls.Add(Me.bt적용)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Fp기본항목)
        Me.Controls.Add(Me.Fp출력)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm양식변경"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "양식변경작업"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Fp기본항목, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp기본항목S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp출력, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp출력S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb양식 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Fp기본항목 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp기본항목S As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb양식제목 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents bt디폴트 As System.Windows.Forms.Button
    Friend WithEvents bt선택 As System.Windows.Forms.Button
    Friend WithEvents bt제외 As System.Windows.Forms.Button
    Friend WithEvents bt다시 As System.Windows.Forms.Button
    Friend WithEvents Fp출력 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp출력S As FarPoint.Win.Spread.SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt선택위 As System.Windows.Forms.Button
    Friend WithEvents bt적용 As System.Windows.Forms.Button
    Friend WithEvents bt확인 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents lb폭조정안내 As System.Windows.Forms.Label
    Friend WithEvents bt붙여넣기 As System.Windows.Forms.Button
    Friend WithEvents bt복사읽기 As System.Windows.Forms.Button
    Friend WithEvents ck아이디별설정 As System.Windows.Forms.CheckBox
    Friend WithEvents cb아이디 As System.Windows.Forms.ComboBox
    Friend WithEvents bt항목명변경초기화 As System.Windows.Forms.Button
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
End Class
