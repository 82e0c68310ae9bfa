Partial Public Class XVATedit
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XVATedit))
        Dim TabAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TabAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.tb당초승인번호1 = New System.Windows.Forms.TextBox
        Me.bt당초승인번호1 = New System.Windows.Forms.Button
        Me.bt취소_수정1 = New System.Windows.Forms.Button
        Me.Fp수정1 = New FarPoint.Win.Spread.FpSpread
        Me.Fp수정1S = New FarPoint.Win.Spread.SheetView
        Me.bt입력완료_수정1 = New System.Windows.Forms.Button
        Me.bt저장후전자발행_수정1 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.tb당초승인번호2 = New System.Windows.Forms.TextBox
        Me.bt당초승인번호2 = New System.Windows.Forms.Button
        Me.bt저장후전자발행_수정2 = New System.Windows.Forms.Button
        Me.bt수정사유등록 = New System.Windows.Forms.Button
        Me.bt수정사유일 = New System.Windows.Forms.Button
        Me.dt수정사유 = New System.Windows.Forms.DateTimePicker
        Me.ck비과세나누기 = New System.Windows.Forms.CheckBox
        Me.ck작성일자생략 = New System.Windows.Forms.CheckBox
        Me.gb거래처 = New System.Windows.Forms.GroupBox
        Me.cb부서담당호출 = New System.Windows.Forms.ComboBox
        Me.bt거래처 = New System.Windows.Forms.Button
        Me.tb거래처 = New System.Windows.Forms.TextBox
        Me.lb거래처코드 = New System.Windows.Forms.Label
        Me.bt입력취소 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rd공란 = New System.Windows.Forms.RadioButton
        Me.rd영수 = New System.Windows.Forms.RadioButton
        Me.rd청구 = New System.Windows.Forms.RadioButton
        Me.Button4 = New System.Windows.Forms.Button
        Me.dt거래4 = New System.Windows.Forms.DateTimePicker
        Me.Button3 = New System.Windows.Forms.Button
        Me.dt거래3 = New System.Windows.Forms.DateTimePicker
        Me.Button2 = New System.Windows.Forms.Button
        Me.dt거래2 = New System.Windows.Forms.DateTimePicker
        Me.Button1 = New System.Windows.Forms.Button
        Me.dt거래1 = New System.Windows.Forms.DateTimePicker
        Me.bt발주일자 = New System.Windows.Forms.Button
        Me.dt작성 = New System.Windows.Forms.DateTimePicker
        Me.gb실거래내역검색 = New System.Windows.Forms.GroupBox
        Me.ck수금액기준 = New System.Windows.Forms.CheckBox
        Me.dt거래검색2 = New System.Windows.Forms.DateTimePicker
        Me.dt거래검색1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt거래검색 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rd비과세 = New System.Windows.Forms.RadioButton
        Me.rd과세 = New System.Windows.Forms.RadioButton
        Me.rd면세 = New System.Windows.Forms.RadioButton
        Me.rd영세 = New System.Windows.Forms.RadioButton
        Me.Fp수정2 = New FarPoint.Win.Spread.FpSpread
        Me.Fp수정2S = New FarPoint.Win.Spread.SheetView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bt도움말 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bt품목내역초기화1 = New System.Windows.Forms.Button
        Me.bt품목내역초기화2 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp수정1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp수정1S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.gb거래처.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gb실거래내역검색.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Fp수정2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp수정2S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(972, 515)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.bt품목내역초기화1)
        Me.TabPage1.Controls.Add(Me.tb당초승인번호1)
        Me.TabPage1.Controls.Add(Me.bt당초승인번호1)
        Me.TabPage1.Controls.Add(Me.bt취소_수정1)
        Me.TabPage1.Controls.Add(Me.Fp수정1)
        Me.TabPage1.Controls.Add(Me.bt입력완료_수정1)
        Me.TabPage1.Controls.Add(Me.bt저장후전자발행_수정1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(964, 489)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "금액기재"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tb당초승인번호1
        '
        Me.tb당초승인번호1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb당초승인번호1.Location = New System.Drawing.Point(781, 127)
        Me.tb당초승인번호1.Name = "tb당초승인번호1"
        Me.tb당초승인번호1.ReadOnly = True
        Me.tb당초승인번호1.Size = New System.Drawing.Size(161, 21)
        Me.tb당초승인번호1.TabIndex = 186
        '
        'bt당초승인번호1
        '
        Me.bt당초승인번호1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt당초승인번호1.ForeColor = System.Drawing.Color.Blue
        Me.bt당초승인번호1.Location = New System.Drawing.Point(688, 125)
        Me.bt당초승인번호1.Name = "bt당초승인번호1"
        Me.bt당초승인번호1.Size = New System.Drawing.Size(87, 23)
        Me.bt당초승인번호1.TabIndex = 185
        Me.bt당초승인번호1.Text = "당초승인번호"
        Me.bt당초승인번호1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt취소_수정1
        '
        Me.bt취소_수정1.Image = CType(resources.GetObject("bt취소_수정1.Image"), System.Drawing.Image)
        Me.bt취소_수정1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소_수정1.Location = New System.Drawing.Point(821, 13)
        Me.bt취소_수정1.Name = "bt취소_수정1"
        Me.bt취소_수정1.Size = New System.Drawing.Size(121, 40)
        Me.bt취소_수정1.TabIndex = 181
        Me.bt취소_수정1.Text = "입력취소"
        Me.bt취소_수정1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fp수정1
        '
        Me.Fp수정1.AccessibleDescription = "Fp수정1, Sheet1, Row 0, Column 0, "
        Me.Fp수정1.AllowCellOverflow = True
        Me.Fp수정1.AllowDragDrop = True
        Me.Fp수정1.BackColor = System.Drawing.SystemColors.Control
        Me.Fp수정1.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
        Me.Fp수정1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp수정1.Location = New System.Drawing.Point(0, 0)
        Me.Fp수정1.Name = "Fp수정1"
        Me.Fp수정1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp수정1S})
        Me.Fp수정1.Size = New System.Drawing.Size(682, 402)
        Me.Fp수정1.TabIndex = 88
        Me.Fp수정1.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font("Gulim", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Fp수정1.TabStrip.ActiveSheetTab.Size = -1
        Me.Fp수정1.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Never
        Me.Fp수정1.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("Gulim", 8.0!)
        Me.Fp수정1.TabStrip.DefaultSheetTab.Size = -1
        Me.Fp수정1.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.Fp수정1.TabStripRatio = 0.6
        TabAppearance1.BackColor = System.Drawing.SystemColors.Info
        TabAppearance1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TabAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp수정1.TextTipAppearance = TabAppearance1
        Me.Fp수정1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp수정1S
        '
        Me.Fp수정1S.Reset()
        Me.Fp수정1S.SheetName = "Sheet1"
        '데이터 모델을 생성합니다.
        Me.Fp수정1S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Fp수정1S.ColumnCount = 32
        Me.Fp수정1S.RowCount = 19
        Me.Fp수정1S.AutoUpdateNotes = True
        Me.Fp수정1S.Cells.Get(0, 0).ColumnSpan = 17
        Me.Fp수정1S.Cells.Get(0, 0).RowSpan = 2
        Me.Fp수정1S.Cells.Get(0, 17).ColumnSpan = 9
        Me.Fp수정1S.Cells.Get(0, 17).Value = "세금계산서(공급받는자 보관용)"
        Me.Fp수정1S.Cells.Get(0, 26).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(0, 28).Value = "책   번   호"
        Me.Fp수정1S.Cells.Get(0, 29).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(0, 31).Value = "권"
        Me.Fp수정1S.Cells.Get(1, 17).ColumnSpan = 9
        Me.Fp수정1S.Cells.Get(1, 17).Value = "영  -  수  -  증"
        Me.Fp수정1S.Cells.Get(1, 26).ColumnSpan = 6
        TextCellType1.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.Fp수정1S.Cells.Get(2, 0).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(2, 0).Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp수정1S.Cells.Get(2, 0).RowSpan = 7
        Me.Fp수정1S.Cells.Get(2, 0).Value = "공  급  하는 자"
        Me.Fp수정1S.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp수정1S.Cells.Get(2, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(2, 1).Value = "사업자등록번호"
        Me.Fp수정1S.Cells.Get(2, 4).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(2, 10).Value = "성    명"
        Me.Fp수정1S.Cells.Get(2, 11).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(2, 16).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(2, 16).Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp수정1S.Cells.Get(2, 16).RowSpan = 7
        Me.Fp수정1S.Cells.Get(2, 16).Value = "공  급  받 는 자"
        Me.Fp수정1S.Cells.Get(2, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp수정1S.Cells.Get(2, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(2, 17).Value = "사업자등록번호"
        Me.Fp수정1S.Cells.Get(2, 20).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(2, 26).Value = "성    명"
        Me.Fp수정1S.Cells.Get(2, 27).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(3, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(3, 1).Value = "상   호"
        Me.Fp수정1S.Cells.Get(3, 4).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(3, 10).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(3, 10).Value = "대표자"
        Me.Fp수정1S.Cells.Get(3, 11).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(3, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(3, 17).Value = "상   호"
        Me.Fp수정1S.Cells.Get(3, 20).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(3, 26).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(3, 26).Value = "대표자"
        Me.Fp수정1S.Cells.Get(3, 27).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(3, 31).Value = "㉲"
        Me.Fp수정1S.Cells.Get(4, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(4, 1).Value = "사업장주소"
        Me.Fp수정1S.Cells.Get(4, 4).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(4, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(4, 17).Value = "사업장주소"
        Me.Fp수정1S.Cells.Get(4, 20).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(5, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(5, 1).Value = "업     태"
        Me.Fp수정1S.Cells.Get(5, 4).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(5, 10).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(5, 10).Value = "종목"
        Me.Fp수정1S.Cells.Get(5, 11).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(5, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(5, 17).Value = "업     태"
        Me.Fp수정1S.Cells.Get(5, 20).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(5, 26).CellType = TextCellType1
        Me.Fp수정1S.Cells.Get(5, 26).Value = "종목"
        Me.Fp수정1S.Cells.Get(5, 27).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(6, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(6, 1).Value = "E.Mail"
        Me.Fp수정1S.Cells.Get(6, 4).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(6, 9).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(6, 9).Value = "전화번호"
        Me.Fp수정1S.Cells.Get(6, 11).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(6, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(6, 17).Value = "E.Mail"
        Me.Fp수정1S.Cells.Get(6, 20).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(6, 25).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(6, 25).Value = "전화번호"
        Me.Fp수정1S.Cells.Get(6, 27).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(7, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(7, 1).Value = "팩스번호"
        Me.Fp수정1S.Cells.Get(7, 4).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(7, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(7, 17).Value = "팩스번호"
        Me.Fp수정1S.Cells.Get(7, 20).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(8, 1).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(8, 1).Value = "기  타  :  은  행  계  좌  번  호"
        Me.Fp수정1S.Cells.Get(8, 4).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(8, 17).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(8, 17).Value = "기  타  :  은  행  계  좌  번  호"
        Me.Fp수정1S.Cells.Get(8, 20).ColumnSpan = 12
        Me.Fp수정1S.Cells.Get(9, 0).ColumnSpan = 4
        Me.Fp수정1S.Cells.Get(9, 0).Value = "작   성"
        Me.Fp수정1S.Cells.Get(9, 4).ColumnSpan = 13
        Me.Fp수정1S.Cells.Get(9, 4).Value = "공         급         가         액"
        Me.Fp수정1S.Cells.Get(9, 17).ColumnSpan = 8
        Me.Fp수정1S.Cells.Get(9, 17).Value = "세          액"
        Me.Fp수정1S.Cells.Get(9, 25).ColumnSpan = 7
        Me.Fp수정1S.Cells.Get(9, 25).Value = "수          정          사         유"
        Me.Fp수정1S.Cells.Get(10, 0).ColumnSpan = 4
        Me.Fp수정1S.Cells.Get(10, 2).Value = "년"
        Me.Fp수정1S.Cells.Get(10, 3).Value = "월"
        Me.Fp수정1S.Cells.Get(10, 4).ColumnSpan = 13
        Me.Fp수정1S.Cells.Get(10, 6).Value = "일"
        Me.Fp수정1S.Cells.Get(10, 7).Value = "백"
        Me.Fp수정1S.Cells.Get(10, 8).Value = "십"
        Me.Fp수정1S.Cells.Get(10, 9).Value = "억"
        Me.Fp수정1S.Cells.Get(10, 10).Value = "천"
        Me.Fp수정1S.Cells.Get(10, 11).Value = "백"
        Me.Fp수정1S.Cells.Get(10, 12).Value = "십"
        Me.Fp수정1S.Cells.Get(10, 13).Value = "만"
        Me.Fp수정1S.Cells.Get(10, 14).Value = "천"
        Me.Fp수정1S.Cells.Get(10, 15).Value = "백"
        Me.Fp수정1S.Cells.Get(10, 16).Value = "십"
        Me.Fp수정1S.Cells.Get(10, 17).ColumnSpan = 8
        Me.Fp수정1S.Cells.Get(10, 18).Value = "억"
        Me.Fp수정1S.Cells.Get(10, 19).Value = "천"
        Me.Fp수정1S.Cells.Get(10, 20).Value = "백"
        Me.Fp수정1S.Cells.Get(10, 21).Value = "십"
        Me.Fp수정1S.Cells.Get(10, 22).Value = "만"
        Me.Fp수정1S.Cells.Get(10, 23).Value = "천"
        Me.Fp수정1S.Cells.Get(10, 24).Value = "백"
        Me.Fp수정1S.Cells.Get(10, 25).ColumnSpan = 7
        Me.Fp수정1S.Cells.Get(10, 26).Value = "십"
        Me.Fp수정1S.Cells.Get(11, 0).ColumnSpan = 4
        Me.Fp수정1S.Cells.Get(11, 0).Value = "합계금액"
        Me.Fp수정1S.Cells.Get(11, 4).ColumnSpan = 28
        Me.Fp수정1S.Cells.Get(12, 0).Value = "월"
        Me.Fp수정1S.Cells.Get(12, 1).Value = "일"
        Me.Fp수정1S.Cells.Get(12, 2).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(12, 2).Value = "품          목"
        Me.Fp수정1S.Cells.Get(12, 8).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(12, 8).Value = "규        격"
        Me.Fp수정1S.Cells.Get(12, 11).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(12, 11).Value = "수        량"
        Me.Fp수정1S.Cells.Get(12, 14).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(12, 14).Value = "단    가"
        Me.Fp수정1S.Cells.Get(12, 19).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(12, 19).Value = "공급가액"
        Me.Fp수정1S.Cells.Get(12, 25).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(12, 25).Value = "세        액"
        Me.Fp수정1S.Cells.Get(12, 30).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(12, 30).Value = "비    고"
        Me.Fp수정1S.Cells.Get(13, 2).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(13, 8).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(13, 11).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(13, 14).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(13, 19).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(13, 25).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(13, 30).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(14, 2).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(14, 8).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(14, 11).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(14, 14).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(14, 19).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(14, 25).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(14, 30).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(15, 2).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(15, 8).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(15, 11).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(15, 14).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(15, 19).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(15, 25).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(15, 30).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(16, 2).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(16, 8).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(16, 11).ColumnSpan = 3
        Me.Fp수정1S.Cells.Get(16, 14).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(16, 19).ColumnSpan = 6
        Me.Fp수정1S.Cells.Get(16, 25).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(16, 30).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(17, 0).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(17, 0).Value = "합  계"
        Me.Fp수정1S.Cells.Get(17, 5).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(17, 5).Value = "현        금"
        Me.Fp수정1S.Cells.Get(17, 10).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(17, 10).Value = "수     표"
        Me.Fp수정1S.Cells.Get(17, 15).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(17, 15).Value = "어     음"
        Me.Fp수정1S.Cells.Get(17, 20).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(17, 20).Value = "외상미수금"
        Me.Fp수정1S.Cells.Get(17, 25).ColumnSpan = 4
        Me.Fp수정1S.Cells.Get(17, 25).RowSpan = 2
        Me.Fp수정1S.Cells.Get(17, 25).Value = "반    영"
        Me.Fp수정1S.Cells.Get(17, 29).ColumnSpan = 2
        Me.Fp수정1S.Cells.Get(17, 29).RowSpan = 2
        Me.Fp수정1S.Cells.Get(17, 31).RowSpan = 2
        Me.Fp수정1S.Cells.Get(17, 31).Value = "수 금 함"
        Me.Fp수정1S.Cells.Get(18, 0).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(18, 5).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(18, 10).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(18, 15).ColumnSpan = 5
        Me.Fp수정1S.Cells.Get(18, 20).ColumnSpan = 5
        Me.Fp수정1S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp수정1S.Columns.Default.Width = 64.0!
        Me.Fp수정1S.Columns.Get(0).Width = 21.0!
        Me.Fp수정1S.Columns.Get(1).Width = 21.0!
        Me.Fp수정1S.Columns.Get(2).Width = 21.0!
        Me.Fp수정1S.Columns.Get(3).Width = 21.0!
        Me.Fp수정1S.Columns.Get(4).Width = 21.0!
        Me.Fp수정1S.Columns.Get(5).Width = 21.0!
        Me.Fp수정1S.Columns.Get(6).Width = 21.0!
        Me.Fp수정1S.Columns.Get(7).Width = 21.0!
        Me.Fp수정1S.Columns.Get(8).Width = 21.0!
        Me.Fp수정1S.Columns.Get(9).Width = 21.0!
        Me.Fp수정1S.Columns.Get(10).Width = 21.0!
        Me.Fp수정1S.Columns.Get(11).Width = 21.0!
        Me.Fp수정1S.Columns.Get(12).Width = 21.0!
        Me.Fp수정1S.Columns.Get(13).Width = 21.0!
        Me.Fp수정1S.Columns.Get(14).Width = 21.0!
        Me.Fp수정1S.Columns.Get(15).Width = 21.0!
        Me.Fp수정1S.Columns.Get(16).Width = 21.0!
        Me.Fp수정1S.Columns.Get(17).Width = 21.0!
        Me.Fp수정1S.Columns.Get(18).Width = 21.0!
        Me.Fp수정1S.Columns.Get(19).Width = 21.0!
        Me.Fp수정1S.Columns.Get(20).Width = 21.0!
        Me.Fp수정1S.Columns.Get(21).Width = 21.0!
        Me.Fp수정1S.Columns.Get(22).Width = 21.0!
        Me.Fp수정1S.Columns.Get(23).Width = 21.0!
        Me.Fp수정1S.Columns.Get(24).Width = 21.0!
        Me.Fp수정1S.Columns.Get(25).Width = 21.0!
        Me.Fp수정1S.Columns.Get(26).Width = 21.0!
        Me.Fp수정1S.Columns.Get(27).Width = 21.0!
        Me.Fp수정1S.Columns.Get(28).Width = 21.0!
        Me.Fp수정1S.Columns.Get(29).Width = 21.0!
        Me.Fp수정1S.Columns.Get(30).Width = 21.0!
        Me.Fp수정1S.Columns.Get(31).Width = 21.0!
        Me.Fp수정1S.FrozenRowCount = 1
        Me.Fp수정1S.MaximumIterations = 100
        Me.Fp수정1S.RowHeader.Columns.Default.Resizable = False
        Me.Fp수정1S.Rows.Default.Height = 18.0!
        Me.Fp수정1S.Rows.Get(0).Height = 20.0!
        Me.Fp수정1S.Rows.Get(1).Height = 20.0!
        Me.Fp수정1S.Rows.Get(2).Height = 20.0!
        Me.Fp수정1S.Rows.Get(3).Height = 33.0!
        Me.Fp수정1S.Rows.Get(4).Height = 30.0!
        Me.Fp수정1S.Rows.Get(5).Height = 30.0!
        Me.Fp수정1S.Rows.Get(10).Height = 16.0!
        Me.Fp수정1S.Rows.Get(13).Height = 20.0!
        Me.Fp수정1S.Rows.Get(14).Height = 20.0!
        Me.Fp수정1S.Rows.Get(15).Height = 20.0!
        Me.Fp수정1S.Rows.Get(16).Height = 20.0!
        Me.Fp수정1S.Rows.Get(18).Height = 20.0!
        Me.Fp수정1.SetViewportTopRow(0, 1)
        Me.Fp수정1.SetActiveViewport(-1, 0)
        '
        'bt입력완료_수정1
        '
        Me.bt입력완료_수정1.ForeColor = System.Drawing.Color.Blue
        Me.bt입력완료_수정1.Image = CType(resources.GetObject("bt입력완료_수정1.Image"), System.Drawing.Image)
        Me.bt입력완료_수정1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입력완료_수정1.Location = New System.Drawing.Point(821, 65)
        Me.bt입력완료_수정1.Name = "bt입력완료_수정1"
        Me.bt입력완료_수정1.Size = New System.Drawing.Size(121, 40)
        Me.bt입력완료_수정1.TabIndex = 183
        Me.bt입력완료_수정1.Text = "입력완료"
        Me.bt입력완료_수정1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt저장후전자발행_수정1
        '
        Me.bt저장후전자발행_수정1.ForeColor = System.Drawing.Color.Blue
        Me.bt저장후전자발행_수정1.Image = CType(resources.GetObject("bt저장후전자발행_수정1.Image"), System.Drawing.Image)
        Me.bt저장후전자발행_수정1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장후전자발행_수정1.Location = New System.Drawing.Point(821, 59)
        Me.bt저장후전자발행_수정1.Name = "bt저장후전자발행_수정1"
        Me.bt저장후전자발행_수정1.Size = New System.Drawing.Size(121, 40)
        Me.bt저장후전자발행_수정1.TabIndex = 182
        Me.bt저장후전자발행_수정1.Text = "입력후 전자발행"
        Me.bt저장후전자발행_수정1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bt품목내역초기화2)
        Me.TabPage2.Controls.Add(Me.tb당초승인번호2)
        Me.TabPage2.Controls.Add(Me.bt당초승인번호2)
        Me.TabPage2.Controls.Add(Me.bt저장후전자발행_수정2)
        Me.TabPage2.Controls.Add(Me.bt수정사유등록)
        Me.TabPage2.Controls.Add(Me.bt수정사유일)
        Me.TabPage2.Controls.Add(Me.dt수정사유)
        Me.TabPage2.Controls.Add(Me.ck비과세나누기)
        Me.TabPage2.Controls.Add(Me.ck작성일자생략)
        Me.TabPage2.Controls.Add(Me.gb거래처)
        Me.TabPage2.Controls.Add(Me.bt입력취소)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.dt거래4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.dt거래3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.dt거래2)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.dt거래1)
        Me.TabPage2.Controls.Add(Me.bt발주일자)
        Me.TabPage2.Controls.Add(Me.dt작성)
        Me.TabPage2.Controls.Add(Me.gb실거래내역검색)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.Fp수정2)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(964, 489)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "거래내역"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tb당초승인번호2
        '
        Me.tb당초승인번호2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb당초승인번호2.Location = New System.Drawing.Point(782, 242)
        Me.tb당초승인번호2.Name = "tb당초승인번호2"
        Me.tb당초승인번호2.ReadOnly = True
        Me.tb당초승인번호2.Size = New System.Drawing.Size(165, 21)
        Me.tb당초승인번호2.TabIndex = 184
        '
        'bt당초승인번호2
        '
        Me.bt당초승인번호2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt당초승인번호2.ForeColor = System.Drawing.Color.Blue
        Me.bt당초승인번호2.Location = New System.Drawing.Point(689, 241)
        Me.bt당초승인번호2.Name = "bt당초승인번호2"
        Me.bt당초승인번호2.Size = New System.Drawing.Size(87, 23)
        Me.bt당초승인번호2.TabIndex = 183
        Me.bt당초승인번호2.Text = "당초승인번호"
        Me.bt당초승인번호2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt저장후전자발행_수정2
        '
        Me.bt저장후전자발행_수정2.ForeColor = System.Drawing.Color.Blue
        Me.bt저장후전자발행_수정2.Image = CType(resources.GetObject("bt저장후전자발행_수정2.Image"), System.Drawing.Image)
        Me.bt저장후전자발행_수정2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장후전자발행_수정2.Location = New System.Drawing.Point(867, 54)
        Me.bt저장후전자발행_수정2.Name = "bt저장후전자발행_수정2"
        Me.bt저장후전자발행_수정2.Size = New System.Drawing.Size(80, 40)
        Me.bt저장후전자발행_수정2.TabIndex = 180
        Me.bt저장후전자발행_수정2.Text = "저장후 전자발행"
        Me.bt저장후전자발행_수정2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt수정사유등록
        '
        Me.bt수정사유등록.BackColor = System.Drawing.Color.Transparent
        Me.bt수정사유등록.Location = New System.Drawing.Point(898, 212)
        Me.bt수정사유등록.Name = "bt수정사유등록"
        Me.bt수정사유등록.Size = New System.Drawing.Size(49, 24)
        Me.bt수정사유등록.TabIndex = 177
        Me.bt수정사유등록.Text = "등록"
        Me.bt수정사유등록.UseVisualStyleBackColor = False
        Me.bt수정사유등록.Visible = False
        '
        'bt수정사유일
        '
        Me.bt수정사유일.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt수정사유일.ForeColor = System.Drawing.Color.Blue
        Me.bt수정사유일.Location = New System.Drawing.Point(689, 213)
        Me.bt수정사유일.Name = "bt수정사유일"
        Me.bt수정사유일.Size = New System.Drawing.Size(87, 23)
        Me.bt수정사유일.TabIndex = 92
        Me.bt수정사유일.Text = "수정사유일"
        Me.bt수정사유일.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bt수정사유일.Visible = False
        '
        'dt수정사유
        '
        Me.dt수정사유.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt수정사유.CustomFormat = "yyyy/MM/dd"
        Me.dt수정사유.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt수정사유.Location = New System.Drawing.Point(782, 213)
        Me.dt수정사유.Name = "dt수정사유"
        Me.dt수정사유.Size = New System.Drawing.Size(91, 21)
        Me.dt수정사유.TabIndex = 91
        Me.dt수정사유.Visible = False
        '
        'ck비과세나누기
        '
        Me.ck비과세나누기.Checked = True
        Me.ck비과세나누기.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck비과세나누기.Location = New System.Drawing.Point(688, 278)
        Me.ck비과세나누기.Name = "ck비과세나누기"
        Me.ck비과세나누기.Size = New System.Drawing.Size(128, 20)
        Me.ck비과세나누기.TabIndex = 89
        Me.ck비과세나누기.Text = "비과세 나누기"
        '
        'ck작성일자생략
        '
        Me.ck작성일자생략.Location = New System.Drawing.Point(867, 295)
        Me.ck작성일자생략.Name = "ck작성일자생략"
        Me.ck작성일자생략.Size = New System.Drawing.Size(48, 37)
        Me.ck작성일자생략.TabIndex = 88
        Me.ck작성일자생략.Text = "작성일 생략"
        '
        'gb거래처
        '
        Me.gb거래처.Controls.Add(Me.cb부서담당호출)
        Me.gb거래처.Controls.Add(Me.bt거래처)
        Me.gb거래처.Controls.Add(Me.tb거래처)
        Me.gb거래처.Controls.Add(Me.lb거래처코드)
        Me.gb거래처.ForeColor = System.Drawing.Color.Black
        Me.gb거래처.Location = New System.Drawing.Point(8, 408)
        Me.gb거래처.Name = "gb거래처"
        Me.gb거래처.Size = New System.Drawing.Size(490, 75)
        Me.gb거래처.TabIndex = 0
        Me.gb거래처.TabStop = False
        Me.gb거래처.Text = "거래처조회"
        '
        'cb부서담당호출
        '
        Me.cb부서담당호출.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb부서담당호출.Location = New System.Drawing.Point(9, 44)
        Me.cb부서담당호출.MaxDropDownItems = 100
        Me.cb부서담당호출.Name = "cb부서담당호출"
        Me.cb부서담당호출.Size = New System.Drawing.Size(475, 20)
        Me.cb부서담당호출.TabIndex = 119
        '
        'bt거래처
        '
        Me.bt거래처.Location = New System.Drawing.Point(8, 14)
        Me.bt거래처.Name = "bt거래처"
        Me.bt거래처.Size = New System.Drawing.Size(88, 25)
        Me.bt거래처.TabIndex = 54
        Me.bt거래처.Text = "거래처(F12)"
        '
        'tb거래처
        '
        Me.tb거래처.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb거래처.Location = New System.Drawing.Point(104, 16)
        Me.tb거래처.Name = "tb거래처"
        Me.tb거래처.Size = New System.Drawing.Size(104, 21)
        Me.tb거래처.TabIndex = 0
        '
        'lb거래처코드
        '
        Me.lb거래처코드.AutoSize = True
        Me.lb거래처코드.ForeColor = System.Drawing.Color.Blue
        Me.lb거래처코드.Location = New System.Drawing.Point(214, 20)
        Me.lb거래처코드.Name = "lb거래처코드"
        Me.lb거래처코드.Size = New System.Drawing.Size(75, 12)
        Me.lb거래처코드.TabIndex = 78
        Me.lb거래처코드.Text = "거래처코드는"
        '
        'bt입력취소
        '
        Me.bt입력취소.Image = CType(resources.GetObject("bt입력취소.Image"), System.Drawing.Image)
        Me.bt입력취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt입력취소.Location = New System.Drawing.Point(867, 8)
        Me.bt입력취소.Name = "bt입력취소"
        Me.bt입력취소.Size = New System.Drawing.Size(80, 40)
        Me.bt입력취소.TabIndex = 83
        Me.bt입력취소.Text = "입력취소"
        Me.bt입력취소.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rd공란)
        Me.GroupBox2.Controls.Add(Me.rd영수)
        Me.GroupBox2.Controls.Add(Me.rd청구)
        Me.GroupBox2.Location = New System.Drawing.Point(688, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 48)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "영수(청구)"
        '
        'rd공란
        '
        Me.rd공란.Location = New System.Drawing.Point(128, 16)
        Me.rd공란.Name = "rd공란"
        Me.rd공란.Size = New System.Drawing.Size(48, 24)
        Me.rd공란.TabIndex = 80
        Me.rd공란.Text = "공란"
        '
        'rd영수
        '
        Me.rd영수.Location = New System.Drawing.Point(16, 16)
        Me.rd영수.Name = "rd영수"
        Me.rd영수.Size = New System.Drawing.Size(48, 24)
        Me.rd영수.TabIndex = 78
        Me.rd영수.Text = "영수"
        '
        'rd청구
        '
        Me.rd청구.Location = New System.Drawing.Point(72, 16)
        Me.rd청구.Name = "rd청구"
        Me.rd청구.Size = New System.Drawing.Size(48, 24)
        Me.rd청구.TabIndex = 79
        Me.rd청구.Text = "청구"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(688, 417)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 77
        Me.Button4.Text = "만기일자"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래4
        '
        Me.dt거래4.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래4.CustomFormat = "yyyy/MM/dd"
        Me.dt거래4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래4.Location = New System.Drawing.Point(770, 417)
        Me.dt거래4.Name = "dt거래4"
        Me.dt거래4.Size = New System.Drawing.Size(91, 21)
        Me.dt거래4.TabIndex = 76
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(688, 388)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 75
        Me.Button3.Text = "만기일자"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래3
        '
        Me.dt거래3.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래3.CustomFormat = "yyyy/MM/dd"
        Me.dt거래3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래3.Location = New System.Drawing.Point(770, 388)
        Me.dt거래3.Name = "dt거래3"
        Me.dt거래3.Size = New System.Drawing.Size(91, 21)
        Me.dt거래3.TabIndex = 74
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(688, 360)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 73
        Me.Button2.Text = "만기일자"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래2
        '
        Me.dt거래2.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래2.CustomFormat = "yyyy/MM/dd"
        Me.dt거래2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래2.Location = New System.Drawing.Point(770, 360)
        Me.dt거래2.Name = "dt거래2"
        Me.dt거래2.Size = New System.Drawing.Size(91, 21)
        Me.dt거래2.TabIndex = 72
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(688, 331)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "만기일자"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt거래1
        '
        Me.dt거래1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래1.CustomFormat = "yyyy/MM/dd"
        Me.dt거래1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래1.Location = New System.Drawing.Point(770, 331)
        Me.dt거래1.Name = "dt거래1"
        Me.dt거래1.Size = New System.Drawing.Size(91, 21)
        Me.dt거래1.TabIndex = 70
        '
        'bt발주일자
        '
        Me.bt발주일자.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt발주일자.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt발주일자.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt발주일자.Location = New System.Drawing.Point(688, 302)
        Me.bt발주일자.Name = "bt발주일자"
        Me.bt발주일자.Size = New System.Drawing.Size(75, 23)
        Me.bt발주일자.TabIndex = 69
        Me.bt발주일자.Text = "작성월"
        Me.bt발주일자.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dt작성
        '
        Me.dt작성.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt작성.CustomFormat = "yyyy/MM/dd"
        Me.dt작성.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt작성.Location = New System.Drawing.Point(770, 302)
        Me.dt작성.Name = "dt작성"
        Me.dt작성.Size = New System.Drawing.Size(92, 21)
        Me.dt작성.TabIndex = 68
        '
        'gb실거래내역검색
        '
        Me.gb실거래내역검색.Controls.Add(Me.ck수금액기준)
        Me.gb실거래내역검색.Controls.Add(Me.dt거래검색2)
        Me.gb실거래내역검색.Controls.Add(Me.dt거래검색1)
        Me.gb실거래내역검색.Controls.Add(Me.Label1)
        Me.gb실거래내역검색.Controls.Add(Me.bt거래검색)
        Me.gb실거래내역검색.Location = New System.Drawing.Point(504, 438)
        Me.gb실거래내역검색.Name = "gb실거래내역검색"
        Me.gb실거래내역검색.Size = New System.Drawing.Size(408, 45)
        Me.gb실거래내역검색.TabIndex = 83
        Me.gb실거래내역검색.TabStop = False
        Me.gb실거래내역검색.Text = "마감기간 선택"
        '
        'ck수금액기준
        '
        Me.ck수금액기준.Location = New System.Drawing.Point(309, 18)
        Me.ck수금액기준.Name = "ck수금액기준"
        Me.ck수금액기준.Size = New System.Drawing.Size(86, 20)
        Me.ck수금액기준.TabIndex = 90
        Me.ck수금액기준.Text = "수금액 포함"
        '
        'dt거래검색2
        '
        Me.dt거래검색2.CustomFormat = "yyyy/MM/dd"
        Me.dt거래검색2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래검색2.Location = New System.Drawing.Point(126, 16)
        Me.dt거래검색2.Name = "dt거래검색2"
        Me.dt거래검색2.Size = New System.Drawing.Size(91, 21)
        Me.dt거래검색2.TabIndex = 52
        '
        'dt거래검색1
        '
        Me.dt거래검색1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt거래검색1.CustomFormat = "yyyy/MM/dd"
        Me.dt거래검색1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dt거래검색1.Location = New System.Drawing.Point(8, 17)
        Me.dt거래검색1.Name = "dt거래검색1"
        Me.dt거래검색1.Size = New System.Drawing.Size(91, 21)
        Me.dt거래검색1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(105, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "~"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt거래검색
        '
        Me.bt거래검색.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt거래검색.Image = CType(resources.GetObject("bt거래검색.Image"), System.Drawing.Image)
        Me.bt거래검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt거래검색.Location = New System.Drawing.Point(223, 16)
        Me.bt거래검색.Name = "bt거래검색"
        Me.bt거래검색.Size = New System.Drawing.Size(80, 23)
        Me.bt거래검색.TabIndex = 82
        Me.bt거래검색.Text = "거래검색"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rd비과세)
        Me.GroupBox3.Controls.Add(Me.rd과세)
        Me.GroupBox3.Controls.Add(Me.rd면세)
        Me.GroupBox3.Controls.Add(Me.rd영세)
        Me.GroupBox3.Location = New System.Drawing.Point(688, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(224, 48)
        Me.GroupBox3.TabIndex = 81
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "과세구분"
        '
        'rd비과세
        '
        Me.rd비과세.Location = New System.Drawing.Point(112, 16)
        Me.rd비과세.Name = "rd비과세"
        Me.rd비과세.Size = New System.Drawing.Size(56, 24)
        Me.rd비과세.TabIndex = 80
        Me.rd비과세.Text = "비과세"
        '
        'rd과세
        '
        Me.rd과세.Location = New System.Drawing.Point(16, 16)
        Me.rd과세.Name = "rd과세"
        Me.rd과세.Size = New System.Drawing.Size(48, 24)
        Me.rd과세.TabIndex = 78
        Me.rd과세.Text = "과세"
        '
        'rd면세
        '
        Me.rd면세.Location = New System.Drawing.Point(64, 16)
        Me.rd면세.Name = "rd면세"
        Me.rd면세.Size = New System.Drawing.Size(48, 24)
        Me.rd면세.TabIndex = 79
        Me.rd면세.Text = "면세"
        '
        'rd영세
        '
        Me.rd영세.Location = New System.Drawing.Point(168, 16)
        Me.rd영세.Name = "rd영세"
        Me.rd영세.Size = New System.Drawing.Size(48, 24)
        Me.rd영세.TabIndex = 90
        Me.rd영세.Text = "영세"
        '
        'Fp수정2
        '
        Me.Fp수정2.AccessibleDescription = "Fp수정2, Sheet1, Row 0, Column 0, "
        Me.Fp수정2.AllowCellOverflow = True
        Me.Fp수정2.AllowDragDrop = True
        Me.Fp수정2.BackColor = System.Drawing.SystemColors.Control
        Me.Fp수정2.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
        Me.Fp수정2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp수정2.Location = New System.Drawing.Point(0, 0)
        Me.Fp수정2.Name = "Fp수정2"
        Me.Fp수정2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp수정2S})
        Me.Fp수정2.Size = New System.Drawing.Size(682, 402)
        Me.Fp수정2.TabIndex = 87
        Me.Fp수정2.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font("Gulim", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Fp수정2.TabStrip.ActiveSheetTab.Size = -1
        Me.Fp수정2.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Never
        Me.Fp수정2.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("Gulim", 8.0!)
        Me.Fp수정2.TabStrip.DefaultSheetTab.Size = -1
        Me.Fp수정2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.Fp수정2.TabStripRatio = 0.6
        TabAppearance2.BackColor = System.Drawing.SystemColors.Info
        TabAppearance2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TabAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp수정2.TextTipAppearance = TabAppearance2
        Me.Fp수정2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp수정2S
        '
        Me.Fp수정2S.Reset()
        Me.Fp수정2S.SheetName = "Sheet1"
        '데이터 모델을 생성합니다.
        Me.Fp수정2S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Fp수정2S.ColumnCount = 32
        Me.Fp수정2S.RowCount = 19
        Me.Fp수정2S.AutoUpdateNotes = True
        Me.Fp수정2S.Cells.Get(0, 0).ColumnSpan = 17
        Me.Fp수정2S.Cells.Get(0, 0).RowSpan = 2
        Me.Fp수정2S.Cells.Get(0, 17).ColumnSpan = 9
        Me.Fp수정2S.Cells.Get(0, 17).Value = "세금계산서(공급받는자 보관용)"
        Me.Fp수정2S.Cells.Get(0, 26).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(0, 28).Value = "책   번   호"
        Me.Fp수정2S.Cells.Get(0, 29).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(0, 31).Value = "권"
        Me.Fp수정2S.Cells.Get(1, 17).ColumnSpan = 9
        Me.Fp수정2S.Cells.Get(1, 17).Value = "영  -  수  -  증"
        Me.Fp수정2S.Cells.Get(1, 26).ColumnSpan = 6
        TextCellType2.TextOrientation = FarPoint.Win.TextOrientation.TextTopDown
        Me.Fp수정2S.Cells.Get(2, 0).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(2, 0).Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp수정2S.Cells.Get(2, 0).RowSpan = 7
        Me.Fp수정2S.Cells.Get(2, 0).Value = "공  급  하는 자"
        Me.Fp수정2S.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp수정2S.Cells.Get(2, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(2, 1).Value = "사업자등록번호"
        Me.Fp수정2S.Cells.Get(2, 4).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(2, 10).Value = "성    명"
        Me.Fp수정2S.Cells.Get(2, 11).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(2, 16).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(2, 16).Font = New System.Drawing.Font("바탕", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp수정2S.Cells.Get(2, 16).RowSpan = 7
        Me.Fp수정2S.Cells.Get(2, 16).Value = "공  급  받 는 자"
        Me.Fp수정2S.Cells.Get(2, 16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.Fp수정2S.Cells.Get(2, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(2, 17).Value = "사업자등록번호"
        Me.Fp수정2S.Cells.Get(2, 20).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(2, 26).Value = "성    명"
        Me.Fp수정2S.Cells.Get(2, 27).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(3, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(3, 1).Value = "상   호"
        Me.Fp수정2S.Cells.Get(3, 4).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(3, 10).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(3, 10).Value = "대표자"
        Me.Fp수정2S.Cells.Get(3, 11).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(3, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(3, 17).Value = "상   호"
        Me.Fp수정2S.Cells.Get(3, 20).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(3, 26).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(3, 26).Value = "대표자"
        Me.Fp수정2S.Cells.Get(3, 27).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(3, 31).Value = "㉲"
        Me.Fp수정2S.Cells.Get(4, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(4, 1).Value = "사업장주소"
        Me.Fp수정2S.Cells.Get(4, 4).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(4, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(4, 17).Value = "사업장주소"
        Me.Fp수정2S.Cells.Get(4, 20).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(5, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(5, 1).Value = "업     태"
        Me.Fp수정2S.Cells.Get(5, 4).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(5, 10).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(5, 10).Value = "종목"
        Me.Fp수정2S.Cells.Get(5, 11).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(5, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(5, 17).Value = "업     태"
        Me.Fp수정2S.Cells.Get(5, 20).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(5, 26).CellType = TextCellType2
        Me.Fp수정2S.Cells.Get(5, 26).Value = "종목"
        Me.Fp수정2S.Cells.Get(5, 27).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(6, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(6, 1).Value = "E.Mail"
        Me.Fp수정2S.Cells.Get(6, 4).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(6, 9).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(6, 9).Value = "전화번호"
        Me.Fp수정2S.Cells.Get(6, 11).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(6, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(6, 17).Value = "E.Mail"
        Me.Fp수정2S.Cells.Get(6, 20).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(6, 25).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(6, 25).Value = "전화번호"
        Me.Fp수정2S.Cells.Get(6, 27).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(7, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(7, 1).Value = "팩스번호"
        Me.Fp수정2S.Cells.Get(7, 4).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(7, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(7, 17).Value = "팩스번호"
        Me.Fp수정2S.Cells.Get(7, 20).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(8, 1).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(8, 1).Value = "기  타  :  은  행  계  좌  번  호"
        Me.Fp수정2S.Cells.Get(8, 4).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(8, 17).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(8, 17).Value = "기  타  :  은  행  계  좌  번  호"
        Me.Fp수정2S.Cells.Get(8, 20).ColumnSpan = 12
        Me.Fp수정2S.Cells.Get(9, 0).ColumnSpan = 4
        Me.Fp수정2S.Cells.Get(9, 0).Value = "작   성"
        Me.Fp수정2S.Cells.Get(9, 4).ColumnSpan = 13
        Me.Fp수정2S.Cells.Get(9, 4).Value = "공         급         가         액"
        Me.Fp수정2S.Cells.Get(9, 17).ColumnSpan = 8
        Me.Fp수정2S.Cells.Get(9, 17).Value = "세          액"
        Me.Fp수정2S.Cells.Get(9, 25).ColumnSpan = 7
        Me.Fp수정2S.Cells.Get(9, 25).Value = "수          정          사         유"
        Me.Fp수정2S.Cells.Get(10, 0).ColumnSpan = 4
        Me.Fp수정2S.Cells.Get(10, 2).Value = "년"
        Me.Fp수정2S.Cells.Get(10, 3).Value = "월"
        Me.Fp수정2S.Cells.Get(10, 4).ColumnSpan = 13
        Me.Fp수정2S.Cells.Get(10, 6).Value = "일"
        Me.Fp수정2S.Cells.Get(10, 7).Value = "백"
        Me.Fp수정2S.Cells.Get(10, 8).Value = "십"
        Me.Fp수정2S.Cells.Get(10, 9).Value = "억"
        Me.Fp수정2S.Cells.Get(10, 10).Value = "천"
        Me.Fp수정2S.Cells.Get(10, 11).Value = "백"
        Me.Fp수정2S.Cells.Get(10, 12).Value = "십"
        Me.Fp수정2S.Cells.Get(10, 13).Value = "만"
        Me.Fp수정2S.Cells.Get(10, 14).Value = "천"
        Me.Fp수정2S.Cells.Get(10, 15).Value = "백"
        Me.Fp수정2S.Cells.Get(10, 16).Value = "십"
        Me.Fp수정2S.Cells.Get(10, 17).ColumnSpan = 8
        Me.Fp수정2S.Cells.Get(10, 18).Value = "억"
        Me.Fp수정2S.Cells.Get(10, 19).Value = "천"
        Me.Fp수정2S.Cells.Get(10, 20).Value = "백"
        Me.Fp수정2S.Cells.Get(10, 21).Value = "십"
        Me.Fp수정2S.Cells.Get(10, 22).Value = "만"
        Me.Fp수정2S.Cells.Get(10, 23).Value = "천"
        Me.Fp수정2S.Cells.Get(10, 24).Value = "백"
        Me.Fp수정2S.Cells.Get(10, 25).ColumnSpan = 7
        Me.Fp수정2S.Cells.Get(10, 26).Value = "십"
        Me.Fp수정2S.Cells.Get(11, 0).ColumnSpan = 4
        Me.Fp수정2S.Cells.Get(11, 0).Value = "합계금액"
        Me.Fp수정2S.Cells.Get(11, 4).ColumnSpan = 28
        Me.Fp수정2S.Cells.Get(12, 0).Value = "월"
        Me.Fp수정2S.Cells.Get(12, 1).Value = "일"
        Me.Fp수정2S.Cells.Get(12, 2).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(12, 2).Value = "품          목"
        Me.Fp수정2S.Cells.Get(12, 8).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(12, 8).Value = "규        격"
        Me.Fp수정2S.Cells.Get(12, 11).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(12, 11).Value = "수        량"
        Me.Fp수정2S.Cells.Get(12, 14).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(12, 14).Value = "단    가"
        Me.Fp수정2S.Cells.Get(12, 19).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(12, 19).Value = "공급가액"
        Me.Fp수정2S.Cells.Get(12, 25).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(12, 25).Value = "세        액"
        Me.Fp수정2S.Cells.Get(12, 30).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(12, 30).Value = "비    고"
        Me.Fp수정2S.Cells.Get(13, 2).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(13, 8).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(13, 11).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(13, 14).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(13, 19).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(13, 25).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(13, 30).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(14, 2).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(14, 8).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(14, 11).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(14, 14).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(14, 19).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(14, 25).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(14, 30).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(15, 2).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(15, 8).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(15, 11).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(15, 14).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(15, 19).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(15, 25).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(15, 30).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(16, 2).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(16, 8).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(16, 11).ColumnSpan = 3
        Me.Fp수정2S.Cells.Get(16, 14).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(16, 19).ColumnSpan = 6
        Me.Fp수정2S.Cells.Get(16, 25).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(16, 30).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(17, 0).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(17, 0).Value = "합  계"
        Me.Fp수정2S.Cells.Get(17, 5).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(17, 5).Value = "현        금"
        Me.Fp수정2S.Cells.Get(17, 10).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(17, 10).Value = "수     표"
        Me.Fp수정2S.Cells.Get(17, 15).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(17, 15).Value = "어     음"
        Me.Fp수정2S.Cells.Get(17, 20).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(17, 20).Value = "외상미수금"
        Me.Fp수정2S.Cells.Get(17, 25).ColumnSpan = 4
        Me.Fp수정2S.Cells.Get(17, 25).RowSpan = 2
        Me.Fp수정2S.Cells.Get(17, 25).Value = "반    영"
        Me.Fp수정2S.Cells.Get(17, 29).ColumnSpan = 2
        Me.Fp수정2S.Cells.Get(17, 29).RowSpan = 2
        Me.Fp수정2S.Cells.Get(17, 31).RowSpan = 2
        Me.Fp수정2S.Cells.Get(17, 31).Value = "수 금 함"
        Me.Fp수정2S.Cells.Get(18, 0).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(18, 5).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(18, 10).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(18, 15).ColumnSpan = 5
        Me.Fp수정2S.Cells.Get(18, 20).ColumnSpan = 5
        Me.Fp수정2S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp수정2S.Columns.Default.Width = 64.0!
        Me.Fp수정2S.Columns.Get(0).Width = 21.0!
        Me.Fp수정2S.Columns.Get(1).Width = 21.0!
        Me.Fp수정2S.Columns.Get(2).Width = 21.0!
        Me.Fp수정2S.Columns.Get(3).Width = 21.0!
        Me.Fp수정2S.Columns.Get(4).Width = 21.0!
        Me.Fp수정2S.Columns.Get(5).Width = 21.0!
        Me.Fp수정2S.Columns.Get(6).Width = 21.0!
        Me.Fp수정2S.Columns.Get(7).Width = 21.0!
        Me.Fp수정2S.Columns.Get(8).Width = 21.0!
        Me.Fp수정2S.Columns.Get(9).Width = 21.0!
        Me.Fp수정2S.Columns.Get(10).Width = 21.0!
        Me.Fp수정2S.Columns.Get(11).Width = 21.0!
        Me.Fp수정2S.Columns.Get(12).Width = 21.0!
        Me.Fp수정2S.Columns.Get(13).Width = 21.0!
        Me.Fp수정2S.Columns.Get(14).Width = 21.0!
        Me.Fp수정2S.Columns.Get(15).Width = 21.0!
        Me.Fp수정2S.Columns.Get(16).Width = 21.0!
        Me.Fp수정2S.Columns.Get(17).Width = 21.0!
        Me.Fp수정2S.Columns.Get(18).Width = 21.0!
        Me.Fp수정2S.Columns.Get(19).Width = 21.0!
        Me.Fp수정2S.Columns.Get(20).Width = 21.0!
        Me.Fp수정2S.Columns.Get(21).Width = 21.0!
        Me.Fp수정2S.Columns.Get(22).Width = 21.0!
        Me.Fp수정2S.Columns.Get(23).Width = 21.0!
        Me.Fp수정2S.Columns.Get(24).Width = 21.0!
        Me.Fp수정2S.Columns.Get(25).Width = 21.0!
        Me.Fp수정2S.Columns.Get(26).Width = 21.0!
        Me.Fp수정2S.Columns.Get(27).Width = 21.0!
        Me.Fp수정2S.Columns.Get(28).Width = 21.0!
        Me.Fp수정2S.Columns.Get(29).Width = 21.0!
        Me.Fp수정2S.Columns.Get(30).Width = 21.0!
        Me.Fp수정2S.Columns.Get(31).Width = 21.0!
        Me.Fp수정2S.FrozenRowCount = 1
        Me.Fp수정2S.MaximumIterations = 100
        Me.Fp수정2S.RowHeader.Columns.Default.Resizable = False
        Me.Fp수정2S.Rows.Default.Height = 18.0!
        Me.Fp수정2S.Rows.Get(0).Height = 20.0!
        Me.Fp수정2S.Rows.Get(1).Height = 20.0!
        Me.Fp수정2S.Rows.Get(2).Height = 20.0!
        Me.Fp수정2S.Rows.Get(3).Height = 33.0!
        Me.Fp수정2S.Rows.Get(4).Height = 30.0!
        Me.Fp수정2S.Rows.Get(5).Height = 30.0!
        Me.Fp수정2S.Rows.Get(10).Height = 16.0!
        Me.Fp수정2S.Rows.Get(13).Height = 20.0!
        Me.Fp수정2S.Rows.Get(14).Height = 20.0!
        Me.Fp수정2S.Rows.Get(15).Height = 20.0!
        Me.Fp수정2S.Rows.Get(16).Height = 20.0!
        Me.Fp수정2S.Rows.Get(18).Height = 20.0!
        Me.Fp수정2.SetViewportTopRow(0, 1)
        Me.Fp수정2.SetActiveViewport(-1, 0)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'bt도움말
        '
        Me.bt도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt도움말.BackColor = System.Drawing.Color.Transparent
        Me.bt도움말.Image = CType(resources.GetObject("bt도움말.Image"), System.Drawing.Image)
        Me.bt도움말.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt도움말.Location = New System.Drawing.Point(948, 0)
        Me.bt도움말.Name = "bt도움말"
        Me.bt도움말.Size = New System.Drawing.Size(24, 24)
        Me.bt도움말.TabIndex = 159
        Me.bt도움말.TabStop = False
        Me.bt도움말.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.bt도움말, "상단업체위치 확인")
        Me.bt도움말.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'bt품목내역초기화1
        '
        Me.bt품목내역초기화1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목내역초기화1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt품목내역초기화1.Location = New System.Drawing.Point(575, 408)
        Me.bt품목내역초기화1.Name = "bt품목내역초기화1"
        Me.bt품목내역초기화1.Size = New System.Drawing.Size(107, 23)
        Me.bt품목내역초기화1.TabIndex = 187
        Me.bt품목내역초기화1.Text = "품목내역초기화"
        Me.bt품목내역초기화1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt품목내역초기화2
        '
        Me.bt품목내역초기화2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt품목내역초기화2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt품목내역초기화2.Location = New System.Drawing.Point(575, 408)
        Me.bt품목내역초기화2.Name = "bt품목내역초기화2"
        Me.bt품목내역초기화2.Size = New System.Drawing.Size(107, 23)
        Me.bt품목내역초기화2.TabIndex = 188
        Me.bt품목내역초기화2.Text = "품목내역초기화"
        Me.bt품목내역초기화2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'XVATedit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(980, 539)
        Me.Controls.Add(Me.bt도움말)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimumSize = New System.Drawing.Size(986, 507)
        Me.Name = "XVATedit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "세금계산서수정입력"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Fp수정1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp수정1S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.gb거래처.ResumeLayout(False)
        Me.gb거래처.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gb실거래내역검색.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Fp수정2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp수정2S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
