Partial Public Class 입출고검수
    Inherits ucMain


    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기는 사용하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.lb검수일시 = New System.Windows.Forms.Label
        Me.lb주문번호 = New System.Windows.Forms.Label
        Me.tb바코드 = New System.Windows.Forms.TextBox
        Me.tb거래비고 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tb검수비고 = New System.Windows.Forms.TextBox
        Me.bt신규 = New System.Windows.Forms.Button
        Me.bt검수량초기화 = New System.Windows.Forms.Button
        Me.bt검수완료 = New System.Windows.Forms.Button
        Me.FpItem = New FarPoint.Win.Spread.FpSpread
        Me.lstItem = New FarPoint.Win.Spread.SheetView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lb상호 = New System.Windows.Forms.Label
        Me.lb사원 = New System.Windows.Forms.Label
        Me.lb계정 = New System.Windows.Forms.Label
        Me.cb지점 = New System.Windows.Forms.ComboBox
        Me.bt5 = New VelnoLia.crystalButton
        Me.bt100 = New VelnoLia.crystalButton
        Me.bt9 = New VelnoLia.crystalButton
        Me.bt8 = New VelnoLia.crystalButton
        Me.bt7 = New VelnoLia.crystalButton
        Me.bt1000 = New VelnoLia.crystalButton
        Me.bt6 = New VelnoLia.crystalButton
        Me.bt4 = New VelnoLia.crystalButton
        Me.bt3 = New VelnoLia.crystalButton
        Me.bt2 = New VelnoLia.crystalButton
        Me.btPLUS = New VelnoLia.crystalButton
        Me.bt1 = New VelnoLia.crystalButton
        Me.btMINUS = New VelnoLia.crystalButton
        Me.bt0 = New VelnoLia.crystalButton
        Me.btBS = New VelnoLia.crystalButton
        Me.btnFind = New VelnoLia.crystalButton
        Me.btUP = New VelnoLia.crystalButton
        Me.btCls = New VelnoLia.crystalButton
        Me.btDown = New VelnoLia.crystalButton
        Me.pnInput = New VelnoLia.ucPanelTitleH
        Me.Label3 = New System.Windows.Forms.Label
        Me.UcPanelTitleH1 = New VelnoLia.ucPanelTitleH
        Me.btMinimize = New VelnoLia.crystalButton
        Me.btExit = New VelnoLia.crystalButton
        Me.ck제품자동검수 = New System.Windows.Forms.CheckBox
        Me.ck오류체크정지 = New System.Windows.Forms.CheckBox
        Me.ck검수완료숨기기 = New System.Windows.Forms.CheckBox
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb검수일시
        '
        Me.lb검수일시.AutoSize = True
        Me.lb검수일시.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb검수일시.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb검수일시.ForeColor = System.Drawing.Color.Gold
        Me.lb검수일시.Location = New System.Drawing.Point(12, 15)
        Me.lb검수일시.Name = "lb검수일시"
        Me.lb검수일시.Size = New System.Drawing.Size(75, 15)
        Me.lb검수일시.TabIndex = 0
        Me.lb검수일시.Text = "검수일시:"
        '
        'lb주문번호
        '
        Me.lb주문번호.AutoSize = True
        Me.lb주문번호.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb주문번호.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lb주문번호.ForeColor = System.Drawing.Color.Gold
        Me.lb주문번호.Location = New System.Drawing.Point(223, 15)
        Me.lb주문번호.Name = "lb주문번호"
        Me.lb주문번호.Size = New System.Drawing.Size(75, 15)
        Me.lb주문번호.TabIndex = 1
        Me.lb주문번호.Text = "주문번호:"
        '
        'tb바코드
        '
        Me.tb바코드.BackColor = System.Drawing.Color.White
        Me.tb바코드.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tb바코드.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb바코드.Location = New System.Drawing.Point(29, 83)
        Me.tb바코드.Name = "tb바코드"
        Me.tb바코드.Size = New System.Drawing.Size(375, 19)
        Me.tb바코드.TabIndex = 0
        '
        'tb거래비고
        '
        Me.tb거래비고.BackColor = System.Drawing.Color.White
        Me.tb거래비고.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb거래비고.Location = New System.Drawing.Point(112, 166)
        Me.tb거래비고.Name = "tb거래비고"
        Me.tb거래비고.ReadOnly = True
        Me.tb거래비고.Size = New System.Drawing.Size(466, 22)
        Me.tb거래비고.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "거래비고:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 203)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "검수비고:"
        '
        'tb검수비고
        '
        Me.tb검수비고.BackColor = System.Drawing.Color.White
        Me.tb검수비고.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb검수비고.Location = New System.Drawing.Point(112, 200)
        Me.tb검수비고.Name = "tb검수비고"
        Me.tb검수비고.Size = New System.Drawing.Size(466, 22)
        Me.tb검수비고.TabIndex = 5
        '
        'bt신규
        '
        Me.bt신규.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt신규.BackColor = System.Drawing.Color.LightSteelBlue
        Me.bt신규.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt신규.Location = New System.Drawing.Point(899, 49)
        Me.bt신규.Name = "bt신규"
        Me.bt신규.Size = New System.Drawing.Size(86, 55)
        Me.bt신규.TabIndex = 7
        Me.bt신규.Text = "신  규"
        Me.bt신규.UseVisualStyleBackColor = False
        '
        'bt검수량초기화
        '
        Me.bt검수량초기화.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검수량초기화.BackColor = System.Drawing.Color.LightSteelBlue
        Me.bt검수량초기화.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검수량초기화.Location = New System.Drawing.Point(899, 112)
        Me.bt검수량초기화.Name = "bt검수량초기화"
        Me.bt검수량초기화.Size = New System.Drawing.Size(86, 55)
        Me.bt검수량초기화.TabIndex = 8
        Me.bt검수량초기화.Text = "전지우"
        Me.bt검수량초기화.UseVisualStyleBackColor = False
        '
        'bt검수완료
        '
        Me.bt검수완료.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt검수완료.BackColor = System.Drawing.Color.LightSteelBlue
        Me.bt검수완료.Font = New System.Drawing.Font("굴림체", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt검수완료.Location = New System.Drawing.Point(899, 175)
        Me.bt검수완료.Name = "bt검수완료"
        Me.bt검수완료.Size = New System.Drawing.Size(86, 55)
        Me.bt검수완료.TabIndex = 9
        Me.bt검수완료.Text = "검수완료"
        Me.bt검수완료.UseVisualStyleBackColor = False
        '
        'FpItem
        '
        Me.FpItem.AccessibleDescription = "FpItem, Sheet1, Row 0, Column 0, "
        Me.FpItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FpItem.BackColor = System.Drawing.SystemColors.Control
        Me.FpItem.Location = New System.Drawing.Point(17, 241)
        Me.FpItem.Name = "FpItem"
        Me.FpItem.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.lstItem})
        Me.FpItem.Size = New System.Drawing.Size(980, 422)
        Me.FpItem.TabIndex = 160
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpItem.TextTipAppearance = TipAppearance3
        '
        'lstItem
        '
        Me.lstItem.Reset()
        Me.lstItem.SheetName = "Sheet1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.lstItem.ColumnCount = 15
        Me.lstItem.RowCount = 10
        Me.lstItem.AutoUpdateNotes = True
        Me.lstItem.ColumnHeader.Cells.Get(0, 0).Value = "상품코드"
        Me.lstItem.ColumnHeader.Cells.Get(0, 1).Value = "바코드"
        Me.lstItem.ColumnHeader.Cells.Get(0, 2).Value = "모델명"
        Me.lstItem.ColumnHeader.Cells.Get(0, 3).Value = "제품명"
        Me.lstItem.ColumnHeader.Cells.Get(0, 4).Value = "주문수량"
        Me.lstItem.ColumnHeader.Cells.Get(0, 5).Value = "출고수량"
        Me.lstItem.ColumnHeader.Cells.Get(0, 6).Value = "검수수량"
        Me.lstItem.ColumnHeader.Cells.Get(0, 7).Value = "검수진행"
        Me.lstItem.ColumnHeader.Cells.Get(0, 8).Value = "해당장소"
        Me.lstItem.ColumnHeader.Cells.Get(0, 9).Value = "꼬리표번호"
        Me.lstItem.ColumnHeader.Cells.Get(0, 10).Value = "창고명"
        Me.lstItem.ColumnHeader.Cells.Get(0, 11).Value = "입고단가"
        Me.lstItem.ColumnHeader.Cells.Get(0, 12).Value = "출고단가"
        Me.lstItem.ColumnHeader.Cells.Get(0, 13).Value = "검수세부사항"
        Me.lstItem.ColumnHeader.Cells.Get(0, 14).Value = "검수완료"
        Me.lstItem.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lstItem.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lstItem.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.lstItem.ColumnHeader.DefaultStyle.Locked = False
        Me.lstItem.ColumnHeader.DefaultStyle.Parent = "HeadersGroup1"
        Me.lstItem.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(0).Label = "상품코드"
        Me.lstItem.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(0).Width = 181.0!
        Me.lstItem.Columns.Get(1).CellType = TextCellType4
        Me.lstItem.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.lstItem.Columns.Get(1).Label = "바코드"
        Me.lstItem.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(1).Width = 97.0!
        Me.lstItem.Columns.Get(2).CellType = TextCellType5
        Me.lstItem.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstItem.Columns.Get(2).Label = "모델명"
        Me.lstItem.Columns.Get(2).Locked = False
        Me.lstItem.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(2).Width = 97.0!
        Me.lstItem.Columns.Get(3).CellType = TextCellType6
        Me.lstItem.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.lstItem.Columns.Get(3).Label = "제품명"
        Me.lstItem.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.lstItem.Columns.Get(3).Width = 68.0!
        Me.lstItem.Columns.Get(4).Label = "주문수량"
        Me.lstItem.Columns.Get(4).Width = 68.0!
        Me.lstItem.Columns.Get(5).Label = "출고수량"
        Me.lstItem.Columns.Get(5).Width = 68.0!
        Me.lstItem.Columns.Get(6).Label = "검수수량"
        Me.lstItem.Columns.Get(6).Width = 43.0!
        Me.lstItem.Columns.Get(7).Label = "검수진행"
        Me.lstItem.Columns.Get(7).Width = 55.0!
        Me.lstItem.Columns.Get(13).Label = "검수완료"
        Me.lstItem.Columns.Get(13).Visible = False
        Me.lstItem.RowHeader.Columns.Default.Resizable = False
        Me.lstItem.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lstItem.RowHeader.DefaultStyle.Font = New System.Drawing.Font("굴림체", 9.75!)
        Me.lstItem.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.lstItem.RowHeader.DefaultStyle.Locked = False
        Me.lstItem.RowHeader.DefaultStyle.Parent = "RowHeaderGroup"
        Me.lstItem.RowHeader.Rows.Default.Resizable = False
        Me.lstItem.Rows.Default.Height = 30.0!
        Me.lstItem.Rows.Default.Resizable = False
        Me.lstItem.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lstItem.SheetCornerStyle.Locked = False
        Me.lstItem.SheetCornerStyle.Parent = "CornerGroup1"
        Me.lstItem.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lb상호
        '
        Me.lb상호.AutoSize = True
        Me.lb상호.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb상호.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lb상호.ForeColor = System.Drawing.Color.Gold
        Me.lb상호.Location = New System.Drawing.Point(462, 15)
        Me.lb상호.Name = "lb상호"
        Me.lb상호.Size = New System.Drawing.Size(41, 15)
        Me.lb상호.TabIndex = 165
        Me.lb상호.Text = "상호:"
        '
        'lb사원
        '
        Me.lb사원.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb사원.AutoSize = True
        Me.lb사원.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb사원.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lb사원.ForeColor = System.Drawing.Color.Black
        Me.lb사원.Location = New System.Drawing.Point(109, 677)
        Me.lb사원.Name = "lb사원"
        Me.lb사원.Size = New System.Drawing.Size(41, 15)
        Me.lb사원.TabIndex = 166
        Me.lb사원.Text = "사원:"
        '
        'lb계정
        '
        Me.lb계정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb계정.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.lb계정.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lb계정.ForeColor = System.Drawing.Color.Black
        Me.lb계정.Location = New System.Drawing.Point(19, 677)
        Me.lb계정.Name = "lb계정"
        Me.lb계정.Size = New System.Drawing.Size(75, 15)
        Me.lb계정.TabIndex = 167
        Me.lb계정.Text = "계정 :"
        Me.lb계정.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cb지점
        '
        Me.cb지점.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.cb지점.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb지점.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cb지점.Location = New System.Drawing.Point(448, 63)
        Me.cb지점.MaxDropDownItems = 20
        Me.cb지점.Name = "cb지점"
        Me.cb지점.Size = New System.Drawing.Size(129, 21)
        Me.cb지점.TabIndex = 168
        '
        'bt5
        '
        Me.bt5.AlignCenter = True
        Me.bt5.BackColor = System.Drawing.Color.White
        Me.bt5.BKColor = System.Drawing.Color.White
        Me.bt5.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt5.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt5.CaptionText = "5"
        Me.bt5.CaptionTextBottom = ""
        Me.bt5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt5.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt5.FontBottom = Nothing
        Me.bt5.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt5.HColor = System.Drawing.Color.Gold
        Me.bt5.Location = New System.Drawing.Point(717, 95)
        Me.bt5.Name = "bt5"
        Me.bt5.PlaySound = False
        Me.bt5.RoundButton = False
        Me.bt5.Size = New System.Drawing.Size(52, 44)
        Me.bt5.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt5.TabIndex = 409
        Me.bt5.TopGradientColor = System.Drawing.Color.White
        Me.bt5.Value = "5"
        '
        'bt100
        '
        Me.bt100.AlignCenter = True
        Me.bt100.BackColor = System.Drawing.Color.White
        Me.bt100.BKColor = System.Drawing.Color.White
        Me.bt100.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt100.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt100.CaptionText = "250"
        Me.bt100.CaptionTextBottom = ""
        Me.bt100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt100.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt100.FontBottom = Nothing
        Me.bt100.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt100.HColor = System.Drawing.Color.Gold
        Me.bt100.Location = New System.Drawing.Point(664, 187)
        Me.bt100.Name = "bt100"
        Me.bt100.PlaySound = False
        Me.bt100.RoundButton = False
        Me.bt100.Size = New System.Drawing.Size(52, 44)
        Me.bt100.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt100.TabIndex = 403
        Me.bt100.TopGradientColor = System.Drawing.Color.White
        Me.bt100.Value = "250"
        '
        'bt9
        '
        Me.bt9.AlignCenter = True
        Me.bt9.BackColor = System.Drawing.Color.White
        Me.bt9.BKColor = System.Drawing.Color.White
        Me.bt9.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt9.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt9.CaptionText = "9"
        Me.bt9.CaptionTextBottom = ""
        Me.bt9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt9.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt9.FontBottom = Nothing
        Me.bt9.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt9.HColor = System.Drawing.Color.Gold
        Me.bt9.Location = New System.Drawing.Point(770, 49)
        Me.bt9.Name = "bt9"
        Me.bt9.PlaySound = False
        Me.bt9.RoundButton = False
        Me.bt9.Size = New System.Drawing.Size(52, 44)
        Me.bt9.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt9.TabIndex = 404
        Me.bt9.TopGradientColor = System.Drawing.Color.White
        Me.bt9.Value = "9"
        '
        'bt8
        '
        Me.bt8.AlignCenter = True
        Me.bt8.BackColor = System.Drawing.Color.White
        Me.bt8.BKColor = System.Drawing.Color.White
        Me.bt8.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt8.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt8.CaptionText = "8"
        Me.bt8.CaptionTextBottom = ""
        Me.bt8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt8.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt8.FontBottom = Nothing
        Me.bt8.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt8.HColor = System.Drawing.Color.Gold
        Me.bt8.Location = New System.Drawing.Point(717, 49)
        Me.bt8.Name = "bt8"
        Me.bt8.PlaySound = False
        Me.bt8.RoundButton = False
        Me.bt8.Size = New System.Drawing.Size(52, 44)
        Me.bt8.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt8.TabIndex = 405
        Me.bt8.TopGradientColor = System.Drawing.Color.White
        Me.bt8.Value = "8"
        '
        'bt7
        '
        Me.bt7.AlignCenter = True
        Me.bt7.BackColor = System.Drawing.Color.White
        Me.bt7.BKColor = System.Drawing.Color.White
        Me.bt7.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt7.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt7.CaptionText = "7"
        Me.bt7.CaptionTextBottom = ""
        Me.bt7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt7.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt7.FontBottom = Nothing
        Me.bt7.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt7.HColor = System.Drawing.Color.Gold
        Me.bt7.Location = New System.Drawing.Point(664, 49)
        Me.bt7.Name = "bt7"
        Me.bt7.PlaySound = False
        Me.bt7.RoundButton = False
        Me.bt7.Size = New System.Drawing.Size(52, 44)
        Me.bt7.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt7.TabIndex = 406
        Me.bt7.TopGradientColor = System.Drawing.Color.White
        Me.bt7.Value = "7"
        '
        'bt1000
        '
        Me.bt1000.AlignCenter = True
        Me.bt1000.BackColor = System.Drawing.Color.White
        Me.bt1000.BKColor = System.Drawing.Color.White
        Me.bt1000.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt1000.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt1000.CaptionText = "1000"
        Me.bt1000.CaptionTextBottom = ""
        Me.bt1000.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1000.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1000.FontBottom = Nothing
        Me.bt1000.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1000.HColor = System.Drawing.Color.Gold
        Me.bt1000.Location = New System.Drawing.Point(770, 187)
        Me.bt1000.Name = "bt1000"
        Me.bt1000.PlaySound = False
        Me.bt1000.RoundButton = False
        Me.bt1000.Size = New System.Drawing.Size(52, 44)
        Me.bt1000.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt1000.TabIndex = 407
        Me.bt1000.TopGradientColor = System.Drawing.Color.White
        Me.bt1000.Value = "1000"
        '
        'bt6
        '
        Me.bt6.AlignCenter = True
        Me.bt6.BackColor = System.Drawing.Color.White
        Me.bt6.BKColor = System.Drawing.Color.White
        Me.bt6.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt6.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt6.CaptionText = "6"
        Me.bt6.CaptionTextBottom = ""
        Me.bt6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt6.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt6.FontBottom = Nothing
        Me.bt6.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt6.HColor = System.Drawing.Color.Gold
        Me.bt6.Location = New System.Drawing.Point(770, 95)
        Me.bt6.Name = "bt6"
        Me.bt6.PlaySound = False
        Me.bt6.RoundButton = False
        Me.bt6.Size = New System.Drawing.Size(52, 44)
        Me.bt6.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt6.TabIndex = 408
        Me.bt6.Tag = "SIGN"
        Me.bt6.TopGradientColor = System.Drawing.Color.White
        Me.bt6.Value = ""
        '
        'bt4
        '
        Me.bt4.AlignCenter = True
        Me.bt4.BackColor = System.Drawing.Color.White
        Me.bt4.BKColor = System.Drawing.Color.White
        Me.bt4.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt4.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt4.CaptionText = "4"
        Me.bt4.CaptionTextBottom = ""
        Me.bt4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt4.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt4.FontBottom = Nothing
        Me.bt4.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt4.HColor = System.Drawing.Color.Gold
        Me.bt4.Location = New System.Drawing.Point(664, 95)
        Me.bt4.Name = "bt4"
        Me.bt4.PlaySound = False
        Me.bt4.RoundButton = False
        Me.bt4.Size = New System.Drawing.Size(52, 44)
        Me.bt4.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt4.TabIndex = 410
        Me.bt4.TopGradientColor = System.Drawing.Color.White
        Me.bt4.Value = "4"
        '
        'bt3
        '
        Me.bt3.AlignCenter = True
        Me.bt3.BackColor = System.Drawing.Color.White
        Me.bt3.BKColor = System.Drawing.Color.White
        Me.bt3.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt3.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt3.CaptionText = "3"
        Me.bt3.CaptionTextBottom = ""
        Me.bt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt3.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt3.FontBottom = Nothing
        Me.bt3.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt3.HColor = System.Drawing.Color.Gold
        Me.bt3.Location = New System.Drawing.Point(770, 141)
        Me.bt3.Name = "bt3"
        Me.bt3.PlaySound = False
        Me.bt3.RoundButton = False
        Me.bt3.Size = New System.Drawing.Size(52, 44)
        Me.bt3.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt3.TabIndex = 411
        Me.bt3.TopGradientColor = System.Drawing.Color.White
        Me.bt3.Value = "3"
        '
        'bt2
        '
        Me.bt2.AlignCenter = True
        Me.bt2.BackColor = System.Drawing.Color.White
        Me.bt2.BKColor = System.Drawing.Color.White
        Me.bt2.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt2.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt2.CaptionText = "2"
        Me.bt2.CaptionTextBottom = ""
        Me.bt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt2.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt2.FontBottom = Nothing
        Me.bt2.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt2.HColor = System.Drawing.Color.Gold
        Me.bt2.Location = New System.Drawing.Point(717, 141)
        Me.bt2.Name = "bt2"
        Me.bt2.PlaySound = False
        Me.bt2.RoundButton = False
        Me.bt2.Size = New System.Drawing.Size(52, 44)
        Me.bt2.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt2.TabIndex = 412
        Me.bt2.TopGradientColor = System.Drawing.Color.White
        Me.bt2.Value = "2"
        '
        'btPLUS
        '
        Me.btPLUS.AlignCenter = True
        Me.btPLUS.BackColor = System.Drawing.Color.White
        Me.btPLUS.BKColor = System.Drawing.Color.White
        Me.btPLUS.BorderColor = System.Drawing.Color.SteelBlue
        Me.btPLUS.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
        Me.btPLUS.CaptionText = "+"
        Me.btPLUS.CaptionTextBottom = ""
        Me.btPLUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btPLUS.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btPLUS.FontBottom = Nothing
        Me.btPLUS.ForeColor = System.Drawing.Color.Black
        Me.btPLUS.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btPLUS.HColor = System.Drawing.Color.DodgerBlue
        Me.btPLUS.Location = New System.Drawing.Point(610, 141)
        Me.btPLUS.Name = "btPLUS"
        Me.btPLUS.PlaySound = False
        Me.btPLUS.RoundButton = False
        Me.btPLUS.Size = New System.Drawing.Size(52, 44)
        Me.btPLUS.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btPLUS.TabIndex = 418
        Me.btPLUS.TopGradientColor = System.Drawing.Color.White
        Me.btPLUS.Value = ""
        '
        'bt1
        '
        Me.bt1.AlignCenter = True
        Me.bt1.BackColor = System.Drawing.Color.White
        Me.bt1.BKColor = System.Drawing.Color.White
        Me.bt1.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt1.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt1.CaptionText = "1"
        Me.bt1.CaptionTextBottom = ""
        Me.bt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt1.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1.FontBottom = Nothing
        Me.bt1.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt1.HColor = System.Drawing.Color.Gold
        Me.bt1.Location = New System.Drawing.Point(664, 141)
        Me.bt1.Name = "bt1"
        Me.bt1.PlaySound = False
        Me.bt1.RoundButton = False
        Me.bt1.Size = New System.Drawing.Size(52, 44)
        Me.bt1.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt1.TabIndex = 413
        Me.bt1.TopGradientColor = System.Drawing.Color.White
        Me.bt1.Value = "1"
        '
        'btMINUS
        '
        Me.btMINUS.AlignCenter = True
        Me.btMINUS.BackColor = System.Drawing.Color.White
        Me.btMINUS.BKColor = System.Drawing.Color.White
        Me.btMINUS.BorderColor = System.Drawing.Color.SteelBlue
        Me.btMINUS.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
        Me.btMINUS.CaptionText = "-"
        Me.btMINUS.CaptionTextBottom = ""
        Me.btMINUS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btMINUS.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btMINUS.FontBottom = Nothing
        Me.btMINUS.ForeColor = System.Drawing.Color.Black
        Me.btMINUS.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btMINUS.HColor = System.Drawing.Color.DodgerBlue
        Me.btMINUS.Location = New System.Drawing.Point(610, 187)
        Me.btMINUS.Name = "btMINUS"
        Me.btMINUS.PlaySound = False
        Me.btMINUS.RoundButton = False
        Me.btMINUS.Size = New System.Drawing.Size(52, 44)
        Me.btMINUS.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btMINUS.TabIndex = 419
        Me.btMINUS.TopGradientColor = System.Drawing.Color.White
        Me.btMINUS.Value = ""
        '
        'bt0
        '
        Me.bt0.AlignCenter = True
        Me.bt0.BackColor = System.Drawing.Color.White
        Me.bt0.BKColor = System.Drawing.Color.White
        Me.bt0.BorderColor = System.Drawing.Color.SteelBlue
        Me.bt0.BottomGreadientColor = System.Drawing.Color.DarkKhaki
        Me.bt0.CaptionText = "0"
        Me.bt0.CaptionTextBottom = ""
        Me.bt0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt0.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt0.FontBottom = Nothing
        Me.bt0.ForeColorBottom = System.Drawing.Color.Empty
        Me.bt0.HColor = System.Drawing.Color.Gold
        Me.bt0.Location = New System.Drawing.Point(717, 187)
        Me.bt0.Name = "bt0"
        Me.bt0.PlaySound = False
        Me.bt0.RoundButton = False
        Me.bt0.Size = New System.Drawing.Size(52, 44)
        Me.bt0.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.bt0.TabIndex = 414
        Me.bt0.TopGradientColor = System.Drawing.Color.White
        Me.bt0.Value = "0"
        '
        'btBS
        '
        Me.btBS.AlignCenter = True
        Me.btBS.BackColor = System.Drawing.Color.White
        Me.btBS.BKColor = System.Drawing.Color.White
        Me.btBS.BorderColor = System.Drawing.Color.SteelBlue
        Me.btBS.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btBS.CaptionText = "BS"
        Me.btBS.CaptionTextBottom = ""
        Me.btBS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btBS.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btBS.FontBottom = Nothing
        Me.btBS.ForeColorBottom = System.Drawing.Color.Empty
        Me.btBS.HColor = System.Drawing.Color.DodgerBlue
        Me.btBS.Location = New System.Drawing.Point(823, 49)
        Me.btBS.Name = "btBS"
        Me.btBS.PlaySound = False
        Me.btBS.RoundButton = False
        Me.btBS.Size = New System.Drawing.Size(52, 44)
        Me.btBS.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btBS.TabIndex = 415
        Me.btBS.TopGradientColor = System.Drawing.Color.White
        Me.btBS.Value = ""
        '
        'btnFind
        '
        Me.btnFind.AlignCenter = True
        Me.btnFind.BackColor = System.Drawing.Color.White
        Me.btnFind.BKColor = System.Drawing.Color.White
        Me.btnFind.BorderColor = System.Drawing.Color.SteelBlue
        Me.btnFind.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btnFind.CaptionText = "확인"
        Me.btnFind.CaptionTextBottom = ""
        Me.btnFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFind.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind.FontBottom = Nothing
        Me.btnFind.ForeColor = System.Drawing.Color.Black
        Me.btnFind.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btnFind.HColor = System.Drawing.Color.Chartreuse
        Me.btnFind.Location = New System.Drawing.Point(823, 141)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.PlaySound = False
        Me.btnFind.RoundButton = False
        Me.btnFind.Size = New System.Drawing.Size(52, 90)
        Me.btnFind.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btnFind.TabIndex = 416
        Me.btnFind.TopGradientColor = System.Drawing.Color.White
        Me.btnFind.Value = ""
        '
        'btUP
        '
        Me.btUP.AlignCenter = True
        Me.btUP.BackColor = System.Drawing.Color.White
        Me.btUP.BKColor = System.Drawing.Color.White
        Me.btUP.BorderColor = System.Drawing.Color.SteelBlue
        Me.btUP.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
        Me.btUP.CaptionText = "↑"
        Me.btUP.CaptionTextBottom = "PAGEUP"
        Me.btUP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btUP.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUP.FontBottom = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btUP.ForeColor = System.Drawing.Color.Black
        Me.btUP.ForeColorBottom = System.Drawing.Color.DimGray
        Me.btUP.HColor = System.Drawing.Color.DodgerBlue
        Me.btUP.Location = New System.Drawing.Point(610, 49)
        Me.btUP.Name = "btUP"
        Me.btUP.PlaySound = False
        Me.btUP.RoundButton = False
        Me.btUP.Size = New System.Drawing.Size(52, 44)
        Me.btUP.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btUP.TabIndex = 420
        Me.btUP.TopGradientColor = System.Drawing.Color.White
        Me.btUP.Value = ""
        '
        'btCls
        '
        Me.btCls.AlignCenter = True
        Me.btCls.BackColor = System.Drawing.Color.White
        Me.btCls.BKColor = System.Drawing.Color.White
        Me.btCls.BorderColor = System.Drawing.Color.SteelBlue
        Me.btCls.BottomGreadientColor = System.Drawing.Color.LightSteelBlue
        Me.btCls.CaptionText = "C"
        Me.btCls.CaptionTextBottom = ""
        Me.btCls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btCls.Font = New System.Drawing.Font("굴림체", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCls.FontBottom = Nothing
        Me.btCls.ForeColorBottom = System.Drawing.Color.Empty
        Me.btCls.HColor = System.Drawing.Color.DodgerBlue
        Me.btCls.Location = New System.Drawing.Point(823, 95)
        Me.btCls.Name = "btCls"
        Me.btCls.PlaySound = False
        Me.btCls.RoundButton = False
        Me.btCls.Size = New System.Drawing.Size(52, 44)
        Me.btCls.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btCls.TabIndex = 417
        Me.btCls.TopGradientColor = System.Drawing.Color.White
        Me.btCls.Value = ""
        '
        'btDown
        '
        Me.btDown.AlignCenter = True
        Me.btDown.BackColor = System.Drawing.Color.White
        Me.btDown.BKColor = System.Drawing.Color.White
        Me.btDown.BorderColor = System.Drawing.Color.SteelBlue
        Me.btDown.BottomGreadientColor = System.Drawing.Color.DarkSeaGreen
        Me.btDown.CaptionText = "↓"
        Me.btDown.CaptionTextBottom = "PAGEDOWN"
        Me.btDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btDown.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.FontBottom = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btDown.ForeColor = System.Drawing.Color.DimGray
        Me.btDown.ForeColorBottom = System.Drawing.Color.Black
        Me.btDown.HColor = System.Drawing.Color.DodgerBlue
        Me.btDown.Location = New System.Drawing.Point(610, 95)
        Me.btDown.Name = "btDown"
        Me.btDown.PlaySound = False
        Me.btDown.RoundButton = False
        Me.btDown.Size = New System.Drawing.Size(52, 44)
        Me.btDown.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btDown.TabIndex = 421
        Me.btDown.TopGradientColor = System.Drawing.Color.White
        Me.btDown.Value = ""
        '
        'pnInput
        '
        Me.pnInput.BkColor = ucPanelTitleH.eBkColor.Main_White
        Me.pnInput.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.pnInput.Location = New System.Drawing.Point(12, 59)
        Me.pnInput.Name = "pnInput"
        Me.pnInput.Size = New System.Drawing.Size(416, 53)
        Me.pnInput.TabIndex = 422
        Me.pnInput.TitleAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pnInput.TitleCenter = False
        Me.pnInput.TitleFont = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnInput.TitleText = ""
        Me.pnInput.TitleWidth = 55
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(130, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(660, 679)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 13)
        Me.Label3.TabIndex = 425
        Me.Label3.Text = "입고상품 수량이 부족하거나 주문범위가 넘어선 제품은 거절됩니다."
        '
        'UcPanelTitleH1
        '
        Me.UcPanelTitleH1.BkColor = ucPanelTitleH.eBkColor.Main_Green
        Me.UcPanelTitleH1.Location = New System.Drawing.Point(12, 147)
        Me.UcPanelTitleH1.Name = "UcPanelTitleH1"
        Me.UcPanelTitleH1.Size = New System.Drawing.Size(582, 90)
        Me.UcPanelTitleH1.TabIndex = 426
        Me.UcPanelTitleH1.TitleAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UcPanelTitleH1.TitleCenter = False
        Me.UcPanelTitleH1.TitleFont = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.UcPanelTitleH1.TitleText = ""
        Me.UcPanelTitleH1.TitleWidth = 90
        '
        'btMinimize
        '
        Me.btMinimize.AlignCenter = True
        Me.btMinimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btMinimize.BackColor = System.Drawing.Color.White
        Me.btMinimize.BKColor = System.Drawing.Color.White
        Me.btMinimize.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btMinimize.BottomGreadientColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btMinimize.CaptionText = "_"
        Me.btMinimize.CaptionTextBottom = ""
        Me.btMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btMinimize.Font = New System.Drawing.Font("굴림체", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btMinimize.FontBottom = Nothing
        Me.btMinimize.ForeColorBottom = System.Drawing.Color.Empty
        Me.btMinimize.HColor = System.Drawing.Color.GreenYellow
        Me.btMinimize.Location = New System.Drawing.Point(962, 14)
        Me.btMinimize.Name = "btMinimize"
        Me.btMinimize.PlaySound = False
        Me.btMinimize.RoundButton = False
        Me.btMinimize.Size = New System.Drawing.Size(19, 19)
        Me.btMinimize.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btMinimize.TabIndex = 428
        Me.btMinimize.TopGradientColor = System.Drawing.Color.White
        Me.btMinimize.Value = ""
        '
        'btExit
        '
        Me.btExit.AlignCenter = True
        Me.btExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btExit.BackColor = System.Drawing.Color.White
        Me.btExit.BKColor = System.Drawing.Color.White
        Me.btExit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btExit.BottomGreadientColor = System.Drawing.Color.FromArgb(CType(CType(115, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.btExit.CaptionText = "X"
        Me.btExit.CaptionTextBottom = ""
        Me.btExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btExit.Font = New System.Drawing.Font("굴림체", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExit.FontBottom = Nothing
        Me.btExit.ForeColorBottom = System.Drawing.Color.Empty
        Me.btExit.HColor = System.Drawing.Color.GreenYellow
        Me.btExit.Location = New System.Drawing.Point(982, 14)
        Me.btExit.Name = "btExit"
        Me.btExit.PlaySound = False
        Me.btExit.RoundButton = False
        Me.btExit.Size = New System.Drawing.Size(19, 19)
        Me.btExit.SoundFile = "\WINDOWS\Media\Windows XP Ding.wav"
        Me.btExit.TabIndex = 427
        Me.btExit.TopGradientColor = System.Drawing.Color.White
        Me.btExit.Value = ""
        '
        'ck제품자동검수
        '
        Me.ck제품자동검수.AutoSize = True
        Me.ck제품자동검수.BackColor = System.Drawing.SystemColors.Control
        Me.ck제품자동검수.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ck제품자동검수.Location = New System.Drawing.Point(448, 90)
        Me.ck제품자동검수.Name = "ck제품자동검수"
        Me.ck제품자동검수.Size = New System.Drawing.Size(110, 17)
        Me.ck제품자동검수.TabIndex = 429
        Me.ck제품자동검수.Text = "제품 자동 검수"
        Me.ck제품자동검수.UseVisualStyleBackColor = False
        '
        'ck오류체크정지
        '
        Me.ck오류체크정지.AutoSize = True
        Me.ck오류체크정지.BackColor = System.Drawing.SystemColors.Control
        Me.ck오류체크정지.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ck오류체크정지.Location = New System.Drawing.Point(448, 112)
        Me.ck오류체크정지.Name = "ck오류체크정지"
        Me.ck오류체크정지.Size = New System.Drawing.Size(110, 17)
        Me.ck오류체크정지.TabIndex = 430
        Me.ck오류체크정지.Text = "오류 체크 정지"
        Me.ck오류체크정지.UseVisualStyleBackColor = False
        '
        'ck검수완료숨기기
        '
        Me.ck검수완료숨기기.AutoSize = True
        Me.ck검수완료숨기기.BackColor = System.Drawing.SystemColors.Control
        Me.ck검수완료숨기기.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ck검수완료숨기기.Location = New System.Drawing.Point(448, 132)
        Me.ck검수완료숨기기.Name = "ck검수완료숨기기"
        Me.ck검수완료숨기기.Size = New System.Drawing.Size(124, 17)
        Me.ck검수완료숨기기.TabIndex = 431
        Me.ck검수완료숨기기.Text = "검수완료 숨기기"
        Me.ck검수완료숨기기.UseVisualStyleBackColor = False
        '
        '입출고검수
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1014, 705)
        Me.Controls.Add(Me.ck검수완료숨기기)
        Me.Controls.Add(Me.ck오류체크정지)
        Me.Controls.Add(Me.ck제품자동검수)
        Me.Controls.Add(Me.btMinimize)
        Me.Controls.Add(Me.btExit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.bt5)
        Me.Controls.Add(Me.bt100)
        Me.Controls.Add(Me.bt9)
        Me.Controls.Add(Me.bt8)
        Me.Controls.Add(Me.bt7)
        Me.Controls.Add(Me.bt1000)
        Me.Controls.Add(Me.bt6)
        Me.Controls.Add(Me.bt4)
        Me.Controls.Add(Me.bt3)
        Me.Controls.Add(Me.bt2)
        Me.Controls.Add(Me.btPLUS)
        Me.Controls.Add(Me.bt1)
        Me.Controls.Add(Me.btMINUS)
        Me.Controls.Add(Me.bt0)
        Me.Controls.Add(Me.btBS)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btUP)
        Me.Controls.Add(Me.btCls)
        Me.Controls.Add(Me.btDown)
        Me.Controls.Add(Me.cb지점)
        Me.Controls.Add(Me.lb계정)
        Me.Controls.Add(Me.lb사원)
        Me.Controls.Add(Me.lb상호)
        Me.Controls.Add(Me.bt검수완료)
        Me.Controls.Add(Me.bt검수량초기화)
        Me.Controls.Add(Me.bt신규)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb검수비고)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb거래비고)
        Me.Controls.Add(Me.lb주문번호)
        Me.Controls.Add(Me.lb검수일시)
        Me.Controls.Add(Me.tb바코드)
        Me.Controls.Add(Me.pnInput)
        Me.Controls.Add(Me.FpItem)
        Me.Controls.Add(Me.UcPanelTitleH1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Height_Footer = 30
        Me.Height_Header = 40
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "입출고검수"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "입출고검수"
        CType(Me.FpItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
