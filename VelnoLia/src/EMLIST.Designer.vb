Partial Class EMLIST
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EMLIST))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.gb처리구분 = New System.Windows.Forms.GroupBox
        Me.rd대비표 = New System.Windows.Forms.RadioButton
        Me.rd지급어음 = New System.Windows.Forms.RadioButton
        Me.rd받을어음 = New System.Windows.Forms.RadioButton
        Me.gb어음상태 = New System.Windows.Forms.GroupBox
        Me.ck부도 = New System.Windows.Forms.CheckBox
        Me.ck할인 = New System.Windows.Forms.CheckBox
        Me.ck취소 = New System.Windows.Forms.CheckBox
        Me.ck배서 = New System.Windows.Forms.CheckBox
        Me.ck보관 = New System.Windows.Forms.CheckBox
        Me.ck결재 = New System.Windows.Forms.CheckBox
        Me.ck미결 = New System.Windows.Forms.CheckBox
        Me.ck미연결어음 = New System.Windows.Forms.CheckBox
        Me.gb정렬 = New System.Windows.Forms.GroupBox
        Me.ck소계표시 = New System.Windows.Forms.CheckBox
        Me.cb소계 = New System.Windows.Forms.ComboBox
        Me.gb기간기준 = New System.Windows.Forms.GroupBox
        Me.rd변동일 = New System.Windows.Forms.RadioButton
        Me.rd접수일 = New System.Windows.Forms.RadioButton
        Me.rd발행일 = New System.Windows.Forms.RadioButton
        Me.rd만기일 = New System.Windows.Forms.RadioButton
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.gb처리구분.SuspendLayout()
        Me.gb어음상태.SuspendLayout()
        Me.gb정렬.SuspendLayout()
        Me.gb기간기준.SuspendLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 64)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "조회기간"
        '
        'dt2
        '
        Me.dt2.CalendarFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Font = New System.Drawing.Font("궁서체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(216, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(184, 22)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("궁서체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(184, 22)
        Me.dt1.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(195, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb처리구분
        '
        Me.gb처리구분.Controls.Add(Me.rd대비표)
        Me.gb처리구분.Controls.Add(Me.rd지급어음)
        Me.gb처리구분.Controls.Add(Me.rd받을어음)
        Me.gb처리구분.Location = New System.Drawing.Point(8, 81)
        Me.gb처리구분.Name = "gb처리구분"
        Me.gb처리구분.Size = New System.Drawing.Size(208, 72)
        Me.gb처리구분.TabIndex = 63
        Me.gb처리구분.TabStop = False
        Me.gb처리구분.Text = "처리구분"
        '
        'rd대비표
        '
        Me.rd대비표.Location = New System.Drawing.Point(120, 24)
        Me.rd대비표.Name = "rd대비표"
        Me.rd대비표.Size = New System.Drawing.Size(72, 28)
        Me.rd대비표.TabIndex = 2
        Me.rd대비표.Text = "미결"
        '
        'rd지급어음
        '
        Me.rd지급어음.Location = New System.Drawing.Point(16, 40)
        Me.rd지급어음.Name = "rd지급어음"
        Me.rd지급어음.Size = New System.Drawing.Size(72, 24)
        Me.rd지급어음.TabIndex = 1
        Me.rd지급어음.Text = "지급어음"
        '
        'rd받을어음
        '
        Me.rd받을어음.Location = New System.Drawing.Point(16, 16)
        Me.rd받을어음.Name = "rd받을어음"
        Me.rd받을어음.Size = New System.Drawing.Size(72, 24)
        Me.rd받을어음.TabIndex = 0
        Me.rd받을어음.Text = "받을어음"
        '
        'gb어음상태
        '
        Me.gb어음상태.Controls.Add(Me.ck부도)
        Me.gb어음상태.Controls.Add(Me.ck할인)
        Me.gb어음상태.Controls.Add(Me.ck취소)
        Me.gb어음상태.Controls.Add(Me.ck배서)
        Me.gb어음상태.Controls.Add(Me.ck보관)
        Me.gb어음상태.Controls.Add(Me.ck결재)
        Me.gb어음상태.Controls.Add(Me.ck미결)
        Me.gb어음상태.Location = New System.Drawing.Point(224, 190)
        Me.gb어음상태.Name = "gb어음상태"
        Me.gb어음상태.Size = New System.Drawing.Size(192, 96)
        Me.gb어음상태.TabIndex = 64
        Me.gb어음상태.TabStop = False
        Me.gb어음상태.Text = "어음상태"
        '
        'ck부도
        '
        Me.ck부도.Location = New System.Drawing.Point(136, 16)
        Me.ck부도.Name = "ck부도"
        Me.ck부도.Size = New System.Drawing.Size(48, 24)
        Me.ck부도.TabIndex = 6
        Me.ck부도.Text = "부도"
        '
        'ck할인
        '
        Me.ck할인.Location = New System.Drawing.Point(136, 40)
        Me.ck할인.Name = "ck할인"
        Me.ck할인.Size = New System.Drawing.Size(48, 24)
        Me.ck할인.TabIndex = 5
        Me.ck할인.Text = "할인"
        '
        'ck취소
        '
        Me.ck취소.Location = New System.Drawing.Point(8, 64)
        Me.ck취소.Name = "ck취소"
        Me.ck취소.Size = New System.Drawing.Size(56, 24)
        Me.ck취소.TabIndex = 4
        Me.ck취소.Text = "반환"
        '
        'ck배서
        '
        Me.ck배서.Location = New System.Drawing.Point(72, 40)
        Me.ck배서.Name = "ck배서"
        Me.ck배서.Size = New System.Drawing.Size(56, 24)
        Me.ck배서.TabIndex = 3
        Me.ck배서.Text = "배서"
        '
        'ck보관
        '
        Me.ck보관.Location = New System.Drawing.Point(8, 40)
        Me.ck보관.Name = "ck보관"
        Me.ck보관.Size = New System.Drawing.Size(56, 24)
        Me.ck보관.TabIndex = 2
        Me.ck보관.Text = "보관"
        '
        'ck결재
        '
        Me.ck결재.Location = New System.Drawing.Point(72, 16)
        Me.ck결재.Name = "ck결재"
        Me.ck결재.Size = New System.Drawing.Size(56, 24)
        Me.ck결재.TabIndex = 1
        Me.ck결재.Text = "결재"
        '
        'ck미결
        '
        Me.ck미결.Checked = True
        Me.ck미결.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck미결.Location = New System.Drawing.Point(8, 16)
        Me.ck미결.Name = "ck미결"
        Me.ck미결.Size = New System.Drawing.Size(56, 24)
        Me.ck미결.TabIndex = 0
        Me.ck미결.Text = "미결"
        '
        'ck미연결어음
        '
        Me.ck미연결어음.Location = New System.Drawing.Point(240, 163)
        Me.ck미연결어음.Name = "ck미연결어음"
        Me.ck미연결어음.Size = New System.Drawing.Size(176, 21)
        Me.ck미연결어음.TabIndex = 7
        Me.ck미연결어음.Text = "추심결과에 없는 어음 포함"
        '
        'gb정렬
        '
        Me.gb정렬.Controls.Add(Me.ck소계표시)
        Me.gb정렬.Controls.Add(Me.cb소계)
        Me.gb정렬.Location = New System.Drawing.Point(224, 81)
        Me.gb정렬.Name = "gb정렬"
        Me.gb정렬.Size = New System.Drawing.Size(192, 72)
        Me.gb정렬.TabIndex = 67
        Me.gb정렬.TabStop = False
        Me.gb정렬.Text = "정렬"
        '
        'ck소계표시
        '
        Me.ck소계표시.Location = New System.Drawing.Point(16, 45)
        Me.ck소계표시.Name = "ck소계표시"
        Me.ck소계표시.Size = New System.Drawing.Size(135, 21)
        Me.ck소계표시.TabIndex = 8
        Me.ck소계표시.Text = "전표별주의사항 인쇄"
        '
        'cb소계
        '
        Me.cb소계.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb소계.Location = New System.Drawing.Point(16, 16)
        Me.cb소계.Name = "cb소계"
        Me.cb소계.Size = New System.Drawing.Size(160, 20)
        Me.cb소계.TabIndex = 0
        '
        'gb기간기준
        '
        Me.gb기간기준.Controls.Add(Me.rd변동일)
        Me.gb기간기준.Controls.Add(Me.rd접수일)
        Me.gb기간기준.Controls.Add(Me.rd발행일)
        Me.gb기간기준.Controls.Add(Me.rd만기일)
        Me.gb기간기준.Location = New System.Drawing.Point(8, 190)
        Me.gb기간기준.Name = "gb기간기준"
        Me.gb기간기준.Size = New System.Drawing.Size(208, 96)
        Me.gb기간기준.TabIndex = 68
        Me.gb기간기준.TabStop = False
        Me.gb기간기준.Text = "기간기준"
        '
        'rd변동일
        '
        Me.rd변동일.Location = New System.Drawing.Point(96, 16)
        Me.rd변동일.Name = "rd변동일"
        Me.rd변동일.Size = New System.Drawing.Size(80, 24)
        Me.rd변동일.TabIndex = 3
        Me.rd변동일.Text = "변동일"
        '
        'rd접수일
        '
        Me.rd접수일.Location = New System.Drawing.Point(16, 64)
        Me.rd접수일.Name = "rd접수일"
        Me.rd접수일.Size = New System.Drawing.Size(80, 24)
        Me.rd접수일.TabIndex = 2
        Me.rd접수일.Text = "접수일"
        '
        'rd발행일
        '
        Me.rd발행일.Location = New System.Drawing.Point(16, 40)
        Me.rd발행일.Name = "rd발행일"
        Me.rd발행일.Size = New System.Drawing.Size(80, 24)
        Me.rd발행일.TabIndex = 1
        Me.rd발행일.Text = "발행일"
        '
        'rd만기일
        '
        Me.rd만기일.Checked = True
        Me.rd만기일.Location = New System.Drawing.Point(16, 16)
        Me.rd만기일.Name = "rd만기일"
        Me.rd만기일.Size = New System.Drawing.Size(80, 24)
        Me.rd만기일.TabIndex = 0
        Me.rd만기일.TabStop = True
        Me.rd만기일.Text = "만기일"
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = ""
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(340, 295)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(136, 54)
        Me.myfp.TabIndex = 96
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = TipAppearance1
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "Sheet1"
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 10
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "거래처"
        Me.myfps.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 5
        Me.myfps.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 1).Value = "어음건수 및 금액"
        Me.myfps.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "전체건수"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "전체금액"
        Me.myfps.ColumnHeader.Cells.Get(0, 6).CellType = TextCellType1
        Me.myfps.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 6).Value = "당초건수금액"
        Me.myfps.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(0, 8).Value = "금액합계의 대비"
        Me.myfps.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "거래처"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "총건수"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "총금액"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "건수"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 4).Value = "금액"
        Me.myfps.ColumnHeader.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "금액"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "결재미서명"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 7).Value = "보관"
        Me.myfps.ColumnHeader.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 8).Value = "건수"
        Me.myfps.ColumnHeader.Cells.Get(1, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.myfps.ColumnHeader.Cells.Get(1, 9).Value = "금액"
        Me.myfps.ColumnHeader.Cells.Get(1, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.myfps.Columns.Get(0).Label = "거래처"
        Me.myfps.Columns.Get(0).Width = 62.0!
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(216, 303)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(120, 40)
        Me.bt취소.TabIndex = 112
        Me.bt취소.Text = "   닫기"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt인쇄
        '
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(80, 303)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(120, 40)
        Me.bt인쇄.TabIndex = 111
        Me.bt인쇄.Text = "    조회"
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'EMLIST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(424, 355)
        Me.Controls.Add(Me.ck미연결어음)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb기간기준)
        Me.Controls.Add(Me.gb정렬)
        Me.Controls.Add(Me.gb어음상태)
        Me.Controls.Add(Me.gb처리구분)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.myfp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "EMLIST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "어음저장소 전자메일"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb처리구분.ResumeLayout(False)
        Me.gb어음상태.ResumeLayout(False)
        Me.gb정렬.ResumeLayout(False)
        Me.gb기간기준.ResumeLayout(False)
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rd받을어음 As System.Windows.Forms.RadioButton
    Friend WithEvents rd지급어음 As System.Windows.Forms.RadioButton
    Friend WithEvents ck미결 As System.Windows.Forms.CheckBox
    Friend WithEvents ck결재 As System.Windows.Forms.CheckBox
    Friend WithEvents ck보관 As System.Windows.Forms.CheckBox
    Friend WithEvents ck배서 As System.Windows.Forms.CheckBox
    Friend WithEvents ck취소 As System.Windows.Forms.CheckBox
    Friend WithEvents ck할인 As System.Windows.Forms.CheckBox
    Friend WithEvents ck부도 As System.Windows.Forms.CheckBox
    Friend WithEvents cb소계 As System.Windows.Forms.ComboBox
    Friend WithEvents rd만기일 As System.Windows.Forms.RadioButton
    Friend WithEvents rd발행일 As System.Windows.Forms.RadioButton
    Friend WithEvents rd접수일 As System.Windows.Forms.RadioButton
    Friend WithEvents rd변동일 As System.Windows.Forms.RadioButton
    Friend WithEvents gb처리구분 As System.Windows.Forms.GroupBox
    Friend WithEvents gb어음상태 As System.Windows.Forms.GroupBox
    Friend WithEvents gb정렬 As System.Windows.Forms.GroupBox
    Friend WithEvents gb기간기준 As System.Windows.Forms.GroupBox
    Friend WithEvents rd대비표 As System.Windows.Forms.RadioButton
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ck미연결어음 As System.Windows.Forms.CheckBox
    Friend WithEvents ck소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
End Class
