Partial Class SAWON
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SAWON))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.gb사원 = New System.Windows.Forms.GroupBox
        Me.bt사원 = New System.Windows.Forms.Button
        Me.tb사원 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.bt전일 = New System.Windows.Forms.Button
        Me.bt전주 = New System.Windows.Forms.Button
        Me.ck오늘 = New System.Windows.Forms.CheckBox
        Me.bt전년 = New System.Windows.Forms.Button
        Me.bt금년 = New System.Windows.Forms.Button
        Me.bt금주 = New System.Windows.Forms.Button
        Me.bt전월 = New System.Windows.Forms.Button
        Me.bt금월 = New System.Windows.Forms.Button
        Me.bt오늘 = New System.Windows.Forms.Button
        Me.dt2 = New System.Windows.Forms.DateTimePicker
        Me.dt1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.gb양식 = New System.Windows.Forms.GroupBox
        Me.rd사원별매출장 = New System.Windows.Forms.RadioButton
        Me.rd사원거래원장 = New System.Windows.Forms.RadioButton
        Me.rd사원원장 = New System.Windows.Forms.RadioButton
        Me.bt종료 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.ck단위 = New System.Windows.Forms.CheckBox
        Me.ck월계출력 = New System.Windows.Forms.CheckBox
        Me.ck일계출력 = New System.Windows.Forms.CheckBox
        Me.ck한건소계표시 = New System.Windows.Forms.CheckBox
        Me.ck견적내역 = New System.Windows.Forms.CheckBox
        Me.ck발수주내역인쇄 = New System.Windows.Forms.CheckBox
        Me.ck매출만소계총계 = New System.Windows.Forms.CheckBox
        Me.ck사원수수료 = New System.Windows.Forms.CheckBox
        Me.myfp = New FarPoint.Win.Spread.FpSpread
        Me.myfps = New FarPoint.Win.Spread.SheetView
        Me.ck건계출력 = New System.Windows.Forms.CheckBox
        Me.gb사원.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gb양식.SuspendLayout()
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gb사원
        '
        Me.gb사원.Controls.Add(Me.bt사원)
        Me.gb사원.Controls.Add(Me.tb사원)
        Me.gb사원.Location = New System.Drawing.Point(10, 111)
        Me.gb사원.Name = "gb사원"
        Me.gb사원.Size = New System.Drawing.Size(160, 104)
        Me.gb사원.TabIndex = 0
        Me.gb사원.TabStop = False
        Me.gb사원.Text = "사   원"
        '
        'bt사원
        '
        Me.bt사원.Location = New System.Drawing.Point(16, 24)
        Me.bt사원.Name = "bt사원"
        Me.bt사원.Size = New System.Drawing.Size(128, 32)
        Me.bt사원.TabIndex = 54
        Me.bt사원.Text = "사원"
        '
        'tb사원
        '
        Me.tb사원.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.tb사원.Location = New System.Drawing.Point(16, 64)
        Me.tb사원.Name = "tb사원"
        Me.tb사원.Size = New System.Drawing.Size(128, 21)
        Me.tb사원.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt전일)
        Me.GroupBox1.Controls.Add(Me.bt전주)
        Me.GroupBox1.Controls.Add(Me.ck오늘)
        Me.GroupBox1.Controls.Add(Me.bt전년)
        Me.GroupBox1.Controls.Add(Me.bt금년)
        Me.GroupBox1.Controls.Add(Me.bt금주)
        Me.GroupBox1.Controls.Add(Me.bt전월)
        Me.GroupBox1.Controls.Add(Me.bt금월)
        Me.GroupBox1.Controls.Add(Me.bt오늘)
        Me.GroupBox1.Controls.Add(Me.dt2)
        Me.GroupBox1.Controls.Add(Me.dt1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 97)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "일자별"
        '
        'bt전일
        '
        Me.bt전일.Location = New System.Drawing.Point(157, 58)
        Me.bt전일.Name = "bt전일"
        Me.bt전일.Size = New System.Drawing.Size(45, 23)
        Me.bt전일.TabIndex = 86
        Me.bt전일.Text = "전일"
        Me.bt전일.UseVisualStyleBackColor = True
        '
        'bt전주
        '
        Me.bt전주.Location = New System.Drawing.Point(109, 58)
        Me.bt전주.Name = "bt전주"
        Me.bt전주.Size = New System.Drawing.Size(45, 23)
        Me.bt전주.TabIndex = 85
        Me.bt전주.Text = "전주"
        Me.bt전주.UseVisualStyleBackColor = True
        '
        'ck오늘
        '
        Me.ck오늘.AutoSize = True
        Me.ck오늘.Location = New System.Drawing.Point(352, 32)
        Me.ck오늘.Name = "ck오늘"
        Me.ck오늘.Size = New System.Drawing.Size(48, 16)
        Me.ck오늘.TabIndex = 84
        Me.ck오늘.Text = "오늘"
        Me.ck오늘.UseVisualStyleBackColor = True
        Me.ck오늘.Visible = False
        '
        'bt전년
        '
        Me.bt전년.Location = New System.Drawing.Point(12, 57)
        Me.bt전년.Name = "bt전년"
        Me.bt전년.Size = New System.Drawing.Size(45, 23)
        Me.bt전년.TabIndex = 83
        Me.bt전년.Text = "전년"
        Me.bt전년.UseVisualStyleBackColor = True
        '
        'bt금년
        '
        Me.bt금년.Location = New System.Drawing.Point(356, 58)
        Me.bt금년.Name = "bt금년"
        Me.bt금년.Size = New System.Drawing.Size(45, 23)
        Me.bt금년.TabIndex = 82
        Me.bt금년.Text = "금년"
        Me.bt금년.UseVisualStyleBackColor = True
        '
        'bt금주
        '
        Me.bt금주.Location = New System.Drawing.Point(258, 58)
        Me.bt금주.Name = "bt금주"
        Me.bt금주.Size = New System.Drawing.Size(45, 23)
        Me.bt금주.TabIndex = 81
        Me.bt금주.Text = "금주"
        Me.bt금주.UseVisualStyleBackColor = True
        '
        'bt전월
        '
        Me.bt전월.Location = New System.Drawing.Point(60, 58)
        Me.bt전월.Name = "bt전월"
        Me.bt전월.Size = New System.Drawing.Size(45, 23)
        Me.bt전월.TabIndex = 80
        Me.bt전월.Text = "전월"
        Me.bt전월.UseVisualStyleBackColor = True
        '
        'bt금월
        '
        Me.bt금월.Location = New System.Drawing.Point(307, 58)
        Me.bt금월.Name = "bt금월"
        Me.bt금월.Size = New System.Drawing.Size(45, 23)
        Me.bt금월.TabIndex = 79
        Me.bt금월.Text = "금월"
        Me.bt금월.UseVisualStyleBackColor = True
        '
        'bt오늘
        '
        Me.bt오늘.ForeColor = System.Drawing.Color.Blue
        Me.bt오늘.Location = New System.Drawing.Point(208, 58)
        Me.bt오늘.Name = "bt오늘"
        Me.bt오늘.Size = New System.Drawing.Size(45, 23)
        Me.bt오늘.TabIndex = 78
        Me.bt오늘.Text = "오늘"
        Me.bt오늘.UseVisualStyleBackColor = True
        '
        'dt2
        '
        Me.dt2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt2.Location = New System.Drawing.Point(192, 24)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(154, 26)
        Me.dt2.TabIndex = 52
        '
        'dt1
        '
        Me.dt1.CalendarMonthBackground = System.Drawing.Color.White
        Me.dt1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt1.Location = New System.Drawing.Point(8, 24)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(154, 26)
        Me.dt1.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(171, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "~"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb양식
        '
        Me.gb양식.Controls.Add(Me.rd사원별매출장)
        Me.gb양식.Controls.Add(Me.rd사원거래원장)
        Me.gb양식.Controls.Add(Me.rd사원원장)
        Me.gb양식.Location = New System.Drawing.Point(202, 111)
        Me.gb양식.Name = "gb양식"
        Me.gb양식.Size = New System.Drawing.Size(152, 104)
        Me.gb양식.TabIndex = 2
        Me.gb양식.TabStop = False
        Me.gb양식.Text = "양   식"
        '
        'rd사원별매출장
        '
        Me.rd사원별매출장.Location = New System.Drawing.Point(15, 69)
        Me.rd사원별매출장.Name = "rd사원별매출장"
        Me.rd사원별매출장.Size = New System.Drawing.Size(131, 24)
        Me.rd사원별매출장.TabIndex = 2
        Me.rd사원별매출장.Text = "사원별매출장"
        '
        'rd사원거래원장
        '
        Me.rd사원거래원장.Location = New System.Drawing.Point(15, 39)
        Me.rd사원거래원장.Name = "rd사원거래원장"
        Me.rd사원거래원장.Size = New System.Drawing.Size(120, 24)
        Me.rd사원거래원장.TabIndex = 1
        Me.rd사원거래원장.Text = "사원거래원장"
        '
        'rd사원원장
        '
        Me.rd사원원장.Location = New System.Drawing.Point(15, 12)
        Me.rd사원원장.Name = "rd사원원장"
        Me.rd사원원장.Size = New System.Drawing.Size(120, 24)
        Me.rd사원원장.TabIndex = 0
        Me.rd사원원장.Text = "사원원장"
        '
        'bt종료
        '
        Me.bt종료.Image = CType(resources.GetObject("bt종료.Image"), System.Drawing.Image)
        Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt종료.Location = New System.Drawing.Point(443, 62)
        Me.bt종료.Name = "bt종료"
        Me.bt종료.Size = New System.Drawing.Size(112, 48)
        Me.bt종료.TabIndex = 3
        Me.bt종료.Text = "종료"
        '
        'bt인쇄
        '
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(443, 14)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(112, 48)
        Me.bt인쇄.TabIndex = 1
        Me.bt인쇄.Text = "인쇄"
        '
        'ck단위
        '
        Me.ck단위.Location = New System.Drawing.Point(443, 225)
        Me.ck단위.Name = "ck단위"
        Me.ck단위.Size = New System.Drawing.Size(102, 18)
        Me.ck단위.TabIndex = 107
        Me.ck단위.Text = "단위출력"
        '
        'ck월계출력
        '
        Me.ck월계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck월계출력.Location = New System.Drawing.Point(443, 177)
        Me.ck월계출력.Name = "ck월계출력"
        Me.ck월계출력.Size = New System.Drawing.Size(102, 18)
        Me.ck월계출력.TabIndex = 108
        Me.ck월계출력.Text = "월계 출력"
        Me.ck월계출력.UseVisualStyleBackColor = False
        '
        'ck일계출력
        '
        Me.ck일계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck일계출력.Location = New System.Drawing.Point(443, 153)
        Me.ck일계출력.Name = "ck일계출력"
        Me.ck일계출력.Size = New System.Drawing.Size(102, 18)
        Me.ck일계출력.TabIndex = 109
        Me.ck일계출력.Text = "일계 출력"
        Me.ck일계출력.UseVisualStyleBackColor = False
        '
        'ck한건소계표시
        '
        Me.ck한건소계표시.BackColor = System.Drawing.Color.Transparent
        Me.ck한건소계표시.Location = New System.Drawing.Point(443, 202)
        Me.ck한건소계표시.Name = "ck한건소계표시"
        Me.ck한건소계표시.Size = New System.Drawing.Size(102, 18)
        Me.ck한건소계표시.TabIndex = 162
        Me.ck한건소계표시.Text = "한건소계 표시"
        Me.ck한건소계표시.UseVisualStyleBackColor = False
        '
        'ck견적내역
        '
        Me.ck견적내역.BackColor = System.Drawing.Color.Transparent
        Me.ck견적내역.Location = New System.Drawing.Point(443, 248)
        Me.ck견적내역.Name = "ck견적내역"
        Me.ck견적내역.Size = New System.Drawing.Size(102, 18)
        Me.ck견적내역.TabIndex = 163
        Me.ck견적내역.Text = "견적내역 인쇄"
        Me.ck견적내역.UseVisualStyleBackColor = False
        '
        'ck발수주내역인쇄
        '
        Me.ck발수주내역인쇄.BackColor = System.Drawing.Color.Transparent
        Me.ck발수주내역인쇄.Location = New System.Drawing.Point(443, 270)
        Me.ck발수주내역인쇄.Name = "ck발수주내역인쇄"
        Me.ck발수주내역인쇄.Size = New System.Drawing.Size(116, 18)
        Me.ck발수주내역인쇄.TabIndex = 164
        Me.ck발수주내역인쇄.Text = "발,수주내역 인쇄"
        Me.ck발수주내역인쇄.UseVisualStyleBackColor = False
        '
        'ck매출만소계총계
        '
        Me.ck매출만소계총계.BackColor = System.Drawing.Color.Transparent
        Me.ck매출만소계총계.Location = New System.Drawing.Point(443, 293)
        Me.ck매출만소계총계.Name = "ck매출만소계총계"
        Me.ck매출만소계총계.Size = New System.Drawing.Size(116, 18)
        Me.ck매출만소계총계.TabIndex = 165
        Me.ck매출만소계총계.Text = "매출만 소계/총계"
        Me.ck매출만소계총계.UseVisualStyleBackColor = False
        '
        'ck사원수수료
        '
        Me.ck사원수수료.BackColor = System.Drawing.Color.Transparent
        Me.ck사원수수료.Location = New System.Drawing.Point(443, 317)
        Me.ck사원수수료.Name = "ck사원수수료"
        Me.ck사원수수료.Size = New System.Drawing.Size(116, 18)
        Me.ck사원수수료.TabIndex = 166
        Me.ck사원수수료.Text = "사원수수료 인쇄"
        Me.ck사원수수료.UseVisualStyleBackColor = False
        '
        'myfp
        '
        Me.myfp.AccessibleDescription = "myfp, Sheet1, Row 0, Column 0, "
        Me.myfp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.myfp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myfp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.myfp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.myfp.Location = New System.Drawing.Point(28, 248)
        Me.myfp.Name = "myfp"
        Me.myfp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.myfp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.myfps})
        Me.myfp.Size = New System.Drawing.Size(144, 96)
        Me.myfp.TabIndex = 167
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.myfp.TextTipAppearance = TipAppearance2
        Me.myfp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'myfps
        '
        Me.myfps.Reset()
        Me.myfps.SheetName = "Sheet1"
        '正しく計算するために、すべての参照が R1C1 形式を使用して再計算されます。
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.myfps.ColumnCount = 14
        Me.myfps.ColumnHeader.RowCount = 2
        Me.myfps.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.myfps.AlternatingRows.Get(0).BackColor = System.Drawing.Color.Gainsboro
        Me.myfps.AutoUpdateNotes = True
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.myfps.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.myfps.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 1).Value = "순번"
        Me.myfps.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 2).Value = "항목"
        Me.myfps.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.myfps.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 3).Value = "Pic"
        Me.myfps.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 4).Value = "명세"
        Me.myfps.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 5).Value = "규격"
        Me.myfps.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 6).Value = "개수"
        Me.myfps.ColumnHeader.Cells.Get(0, 7).Value = "단가"
        Me.myfps.ColumnHeader.Cells.Get(0, 8).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 8).Value = "금액"
        Me.myfps.ColumnHeader.Cells.Get(0, 9).Value = "수수료"
        Me.myfps.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 10).Value = "입금액"
        Me.myfps.ColumnHeader.Cells.Get(0, 11).Value = "부가세"
        Me.myfps.ColumnHeader.Cells.Get(0, 12).ColumnSpan = 2
        Me.myfps.ColumnHeader.Cells.Get(0, 12).Value = "잔액"
        Me.myfps.ColumnHeader.Cells.Get(1, 0).Value = "일자"
        Me.myfps.ColumnHeader.Cells.Get(1, 1).Value = "고객명"
        Me.myfps.ColumnHeader.Cells.Get(1, 2).Value = "분류"
        Me.myfps.ColumnHeader.Cells.Get(1, 3).Value = "Pic"
        Me.myfps.ColumnHeader.Cells.Get(1, 5).Value = "부가세"
        Me.myfps.ColumnHeader.Cells.Get(1, 6).Value = "방식"
        Me.myfps.ColumnHeader.Cells.Get(1, 7).Value = "실수"
        Me.myfps.ColumnHeader.Cells.Get(1, 8).Value = "일수"
        Me.myfps.ColumnHeader.Cells.Get(1, 9).Value = "Pic"
        Me.myfps.ColumnHeader.Cells.Get(1, 10).Value = "고객"
        Me.myfps.ColumnHeader.Cells.Get(1, 11).Value = "Pic"
        Me.myfps.ColumnHeader.Cells.Get(1, 12).Value = "고객"
        Me.myfps.ColumnHeader.Cells.Get(1, 13).Value = "매출"
        Me.myfps.RowHeader.Columns.Default.Resizable = True
        '参照時に計算式をR1C1形式ではなくA1形式へ自動で変換します。
        Me.myfps.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ck건계출력
        '
        Me.ck건계출력.BackColor = System.Drawing.Color.Transparent
        Me.ck건계출력.Location = New System.Drawing.Point(443, 126)
        Me.ck건계출력.Name = "ck건계출력"
        Me.ck건계출력.Size = New System.Drawing.Size(88, 24)
        Me.ck건계출력.TabIndex = 168
        Me.ck건계출력.Text = "건계 출력"
        Me.ck건계출력.UseVisualStyleBackColor = False
        '
        'SAWON
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(573, 357)
        Me.Controls.Add(Me.ck건계출력)
        Me.Controls.Add(Me.myfp)
        Me.Controls.Add(Me.ck사원수수료)
        Me.Controls.Add(Me.ck매출만소계총계)
        Me.Controls.Add(Me.ck발수주내역인쇄)
        Me.Controls.Add(Me.ck견적내역)
        Me.Controls.Add(Me.ck한건소계표시)
        Me.Controls.Add(Me.ck일계출력)
        Me.Controls.Add(Me.ck월계출력)
        Me.Controls.Add(Me.ck단위)
        Me.Controls.Add(Me.bt종료)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.gb양식)
        Me.Controls.Add(Me.gb사원)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SAWON"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래처"
        Me.gb사원.ResumeLayout(False)
        Me.gb사원.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb양식.ResumeLayout(False)
        CType(Me.myfp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.myfps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb사원 As System.Windows.Forms.GroupBox
    Friend WithEvents tb사원 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dt2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt사원 As System.Windows.Forms.Button
    Friend WithEvents rd사원원장 As System.Windows.Forms.RadioButton
    Friend WithEvents rd사원거래원장 As System.Windows.Forms.RadioButton
    Friend WithEvents bt종료 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents gb양식 As System.Windows.Forms.GroupBox
    Friend WithEvents ck월계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck일계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents ck한건소계표시 As System.Windows.Forms.CheckBox
    Friend WithEvents ck견적내역 As System.Windows.Forms.CheckBox
    Friend WithEvents ck발수주내역인쇄 As System.Windows.Forms.CheckBox
    Friend WithEvents ck매출만소계총계 As System.Windows.Forms.CheckBox
    Friend WithEvents ck사원수수료 As System.Windows.Forms.CheckBox
    Friend WithEvents rd사원별매출장 As System.Windows.Forms.RadioButton
    Friend WithEvents myfp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents myfps As FarPoint.Win.Spread.SheetView
    Friend WithEvents ck건계출력 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전일 As System.Windows.Forms.Button
    Friend WithEvents bt전주 As System.Windows.Forms.Button
    Friend WithEvents ck오늘 As System.Windows.Forms.CheckBox
    Friend WithEvents bt전년 As System.Windows.Forms.Button
    Friend WithEvents bt금년 As System.Windows.Forms.Button
    Friend WithEvents bt금주 As System.Windows.Forms.Button
    Friend WithEvents bt전월 As System.Windows.Forms.Button
    Friend WithEvents bt금월 As System.Windows.Forms.Button
    Friend WithEvents bt오늘 As System.Windows.Forms.Button
    Friend WithEvents ck단위 As System.Windows.Forms.CheckBox
End Class
