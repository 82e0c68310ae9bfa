Partial Class frm거래표_4등분농수산
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DefaultTipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim KRW As New System.Globalization.CultureInfo("ko-KR", False)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm거래표_4등분농수산))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Fp거래 = New FarPoint.Win.Spread.FpSpread
        Me.Fp거래_S = New FarPoint.Win.Spread.SheetView
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.btDefault = New System.Windows.Forms.Button
        Me.bt폰트변경 = New System.Windows.Forms.Button
        Me.FontDlg = New System.Windows.Forms.FontDialog
        Me.up윗여백 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.up하단조정 = New System.Windows.Forms.NumericUpDown
        Me.lb왼쪽여백 = New System.Windows.Forms.Label
        Me.up왼쪽여백 = New System.Windows.Forms.NumericUpDown
        Me.cb폰트 = New System.Windows.Forms.ComboBox
        Me.bt상세설명 = New System.Windows.Forms.Button
        Me.PrtDlg = New System.Windows.Forms.PrintDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp거래_S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up윗여백, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up하단조정, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.up왼쪽여백, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(688, 640)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Fp거래)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(680, 614)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "거래내역서"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Fp거래
        '
        Me.Fp거래.AccessibleDescription = ""
        Me.Fp거래.AllowDragDrop = True
        Me.Fp거래.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fp거래.BackColor = System.Drawing.SystemColors.Control
        Me.Fp거래.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.[Default]
        Me.Fp거래.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp거래.Location = New System.Drawing.Point(8, 8)
        Me.Fp거래.Name = "Fp거래"
        Me.Fp거래.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래_S})
        Me.Fp거래.Size = New System.Drawing.Size(664, 591)
        Me.Fp거래.TabIndex = 0
        Me.Fp거래.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font("굴림", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Fp거래.TabStrip.ActiveSheetTab.Size = -1
        Me.Fp거래.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.Fp거래.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 8.0!)
        Me.Fp거래.TabStrip.DefaultSheetTab.Size = -1
        Me.Fp거래.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.Fp거래.TabStripRatio = 0.6
        DefaultTipAppearance1.BackColor = System.Drawing.SystemColors.Info
        DefaultTipAppearance1.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        DefaultTipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp거래.TextTipAppearance = DefaultTipAppearance1
        Me.Fp거래.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fp거래_S
        '
        Me.Fp거래_S.Reset()
        Me.Fp거래_S.SheetName = "Sheet1"
        Me.Fp거래_S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fp거래_S.ColumnCount = 7
        Me.Fp거래_S.RowCount = 27
        Me.Fp거래_S.AutoUpdateNotes = True
        Me.Fp거래_S.Cells.Get(0, 0).ColumnSpan = 6
        Me.Fp거래_S.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
        Me.Fp거래_S.Cells.Get(0, 0).Value = "거 래 명 세 서                                명"
        Me.Fp거래_S.Cells.Get(0, 6).RowSpan = 27
        Me.Fp거래_S.Cells.Get(1, 0).RowSpan = 25
        Me.Fp거래_S.Cells.Get(1, 1).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(1, 1).Value = "No"
        Me.Fp거래_S.Cells.Get(1, 2).Value = "상품명"
        Me.Fp거래_S.Cells.Get(1, 5).Value = "금액"
        Me.Fp거래_S.Cells.Get(2, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(2, 2).Value = "대표자"
        Me.Fp거래_S.Cells.Get(3, 1).Value = "사업자번호"
        Me.Fp거래_S.Cells.Get(3, 2).Value = "상   호"
        Me.Fp거래_S.Cells.Get(3, 3).ColumnSpan = 3
        Me.Fp거래_S.Cells.Get(3, 3).Value = "상호명"
        Me.Fp거래_S.Cells.Get(4, 1).ColumnSpan = 3
        Me.Fp거래_S.Cells.Get(4, 4).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(4, 4).Value = "TEL"
        Me.Fp거래_S.Cells.Get(5, 1).ColumnSpan = 3
        Me.Fp거래_S.Cells.Get(5, 1).Value = "업태                업종"
        Me.Fp거래_S.Cells.Get(5, 4).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(5, 4).Value = "FAX"
        Me.Fp거래_S.Cells.Get(6, 1).ColumnSpan = 3
        Me.Fp거래_S.Cells.Get(6, 1).RowSpan = 2
        Me.Fp거래_S.Cells.Get(6, 1).Value = "사업장주소"
        Me.Fp거래_S.Cells.Get(6, 4).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(6, 4).Value = "홈택스URL"
        Me.Fp거래_S.Cells.Get(7, 4).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(7, 4).Value = "담당자명   HP:"
        Me.Fp거래_S.Cells.Get(8, 1).Value = "월"
        Me.Fp거래_S.Cells.Get(8, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(8, 2).Value = "일"
        Me.Fp거래_S.Cells.Get(8, 4).Value = "수량"
        Me.Fp거래_S.Cells.Get(8, 5).Value = "단가"
        Me.Fp거래_S.Cells.Get(9, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(9, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(9, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(9, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(9, 1).Value = 1
        Me.Fp거래_S.Cells.Get(9, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(9, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(9, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(9, 2).Value = 123
        Me.Fp거래_S.Cells.Get(9, 4).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(9, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(9, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(9, 4).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(9, 4).Value = 4567890
        Me.Fp거래_S.Cells.Get(9, 5).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(9, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(9, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(9, 5).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(9, 5).Value = 567890
        Me.Fp거래_S.Cells.Get(10, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(10, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(10, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(10, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(10, 1).Value = 2
        Me.Fp거래_S.Cells.Get(10, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(10, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(10, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(10, 2).Value = 123
        Me.Fp거래_S.Cells.Get(10, 4).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(10, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(10, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(10, 4).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(10, 4).Value = 4567890
        Me.Fp거래_S.Cells.Get(10, 5).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(10, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(10, 5).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(10, 5).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(10, 5).Value = 567890
        Me.Fp거래_S.Cells.Get(11, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(11, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(11, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(11, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(11, 1).Value = 3
        Me.Fp거래_S.Cells.Get(11, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(12, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(12, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(12, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(12, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(12, 1).Value = 4
        Me.Fp거래_S.Cells.Get(12, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(13, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(13, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(13, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(13, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(13, 1).Value = 5
        Me.Fp거래_S.Cells.Get(13, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(14, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(14, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(14, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(14, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(14, 1).Value = 6
        Me.Fp거래_S.Cells.Get(14, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(15, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(15, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(15, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(15, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(15, 1).Value = 7
        Me.Fp거래_S.Cells.Get(15, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(16, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(16, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(16, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(16, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(16, 1).Value = 8
        Me.Fp거래_S.Cells.Get(16, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(17, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(17, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(17, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(17, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(17, 1).Value = 9
        Me.Fp거래_S.Cells.Get(17, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(18, 1).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(18, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(18, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(18, 1).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(18, 1).Value = 10
        Me.Fp거래_S.Cells.Get(18, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(19, 1).Value = "소계"
        Me.Fp거래_S.Cells.Get(19, 2).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(19, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(19, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(19, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(19, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(19, 2).Value = 123
        Me.Fp거래_S.Cells.Get(19, 4).ColumnSpan = 2
        Me.Fp거래_S.Cells.Get(19, 4).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(19, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(19, 4).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(19, 4).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(19, 4).Value = 567890
        Me.Fp거래_S.Cells.Get(20, 1).Value = "외상매출금"
        Me.Fp거래_S.Cells.Get(20, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(20, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(20, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(20, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(20, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(20, 2).Value = 567890
        Me.Fp거래_S.Cells.Get(21, 1).Value = "미수금"
        Me.Fp거래_S.Cells.Get(21, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(21, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(21, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(21, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(21, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(21, 2).Value = 567890
        Me.Fp거래_S.Cells.Get(22, 1).Value = "계"
        Me.Fp거래_S.Cells.Get(22, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(22, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(22, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(22, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(22, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(22, 2).Value = 567890
        Me.Fp거래_S.Cells.Get(23, 1).Value = "입금하실계좌번호"
        Me.Fp거래_S.Cells.Get(23, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(23, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(23, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(23, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(23, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(23, 2).Value = 567890
        Me.Fp거래_S.Cells.Get(24, 1).Value = "확인및필요사항"
        Me.Fp거래_S.Cells.Get(24, 2).ColumnSpan = 4
        Me.Fp거래_S.Cells.Get(24, 2).ParseFormatInfo = CType(KRW.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
        CType(Me.Fp거래_S.Cells.Get(24, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.Fp거래_S.Cells.Get(24, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.Fp거래_S.Cells.Get(24, 2).ParseFormatString = "0"
        Me.Fp거래_S.Cells.Get(24, 2).Value = 567890
        Me.Fp거래_S.Cells.Get(25, 1).ColumnSpan = 5
        Me.Fp거래_S.Cells.Get(25, 1).Value = "공급자(인)                             공급받는자(인)"
        Me.Fp거래_S.Cells.Get(26, 0).ColumnSpan = 6
        Me.Fp거래_S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.Fp거래_S.Columns.Default.Width = 64.0!
        Me.Fp거래_S.Columns.Get(0).Width = 18.0!
        Me.Fp거래_S.Columns.Get(1).Width = 119.0!
        Me.Fp거래_S.Columns.Get(2).Width = 30.0!
        Me.Fp거래_S.Columns.Get(3).Width = 17.0!
        Me.Fp거래_S.Columns.Get(4).Width = 61.0!
        Me.Fp거래_S.Columns.Get(5).Width = 74.0!
        Me.Fp거래_S.Columns.Get(6).Width = 19.0!
        Me.Fp거래_S.FrozenRowCount = 1
        Me.Fp거래_S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp거래_S.MaximumIterations = 100
        Me.Fp거래_S.RowHeader.Columns.Default.Resizable = False
        Me.Fp거래_S.Rows.Default.Height = 18.0!
        Me.Fp거래_S.StartingColumnNumber = 0
        Me.Fp거래_S.StartingRowNumber = 0
        Me.Fp거래_S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
        Me.Fp거래.SetViewportTopRow(0, 1)
        Me.Fp거래.SetActiveViewport(-1, 0)
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(704, 24)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(112, 40)
        Me.bt저장.TabIndex = 0
        Me.bt저장.Text = "저장"
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(704, 72)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(112, 40)
        Me.bt취소.TabIndex = 1
        Me.bt취소.Text = "취소"
        '
        'btDefault
        '
        Me.btDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDefault.Image = CType(resources.GetObject("btDefault.Image"), System.Drawing.Image)
        Me.btDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btDefault.Location = New System.Drawing.Point(704, 416)
        Me.btDefault.Name = "btDefault"
        Me.btDefault.Size = New System.Drawing.Size(112, 40)
        Me.btDefault.TabIndex = 2
        Me.btDefault.Text = "기본값"
        '
        'bt폰트변경
        '
        Me.bt폰트변경.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt폰트변경.Image = CType(resources.GetObject("bt폰트변경.Image"), System.Drawing.Image)
        Me.bt폰트변경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt폰트변경.Location = New System.Drawing.Point(704, 512)
        Me.bt폰트변경.Name = "bt폰트변경"
        Me.bt폰트변경.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt폰트변경.Size = New System.Drawing.Size(112, 40)
        Me.bt폰트변경.TabIndex = 78
        Me.bt폰트변경.Text = "폰트변경"
        '
        'up윗여백
        '
        Me.up윗여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.up윗여백.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up윗여백.Location = New System.Drawing.Point(704, 160)
        Me.up윗여백.Name = "up윗여백"
        Me.up윗여백.Size = New System.Drawing.Size(48, 26)
        Me.up윗여백.TabIndex = 79
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(752, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "윗여백"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(752, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "하단조정"
        '
        'up하단조정
        '
        Me.up하단조정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.up하단조정.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up하단조정.Location = New System.Drawing.Point(704, 224)
        Me.up하단조정.Name = "up하단조정"
        Me.up하단조정.Size = New System.Drawing.Size(48, 26)
        Me.up하단조정.TabIndex = 81
        '
        'lb왼쪽여백
        '
        Me.lb왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lb왼쪽여백.AutoSize = True
        Me.lb왼쪽여백.Location = New System.Drawing.Point(752, 200)
        Me.lb왼쪽여백.Name = "lb왼쪽여백"
        Me.lb왼쪽여백.Size = New System.Drawing.Size(53, 12)
        Me.lb왼쪽여백.TabIndex = 84
        Me.lb왼쪽여백.Text = "왼쪽여백"
        '
        'up왼쪽여백
        '
        Me.up왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.up왼쪽여백.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.up왼쪽여백.Location = New System.Drawing.Point(704, 192)
        Me.up왼쪽여백.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.up왼쪽여백.Name = "up왼쪽여백"
        Me.up왼쪽여백.Size = New System.Drawing.Size(48, 26)
        Me.up왼쪽여백.TabIndex = 83
        '
        'cb폰트
        '
        Me.cb폰트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb폰트.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb폰트.ItemHeight = 12
        Me.cb폰트.Location = New System.Drawing.Point(704, 488)
        Me.cb폰트.MaxDropDownItems = 20
        Me.cb폰트.Name = "cb폰트"
        Me.cb폰트.Size = New System.Drawing.Size(112, 20)
        Me.cb폰트.TabIndex = 117
        Me.cb폰트.TabStop = False
        '
        'bt상세설명
        '
        Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
        Me.bt상세설명.Image = CType(resources.GetObject("bt상세설명.Image"), System.Drawing.Image)
        Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt상세설명.Location = New System.Drawing.Point(704, 608)
        Me.bt상세설명.Name = "bt상세설명"
        Me.bt상세설명.Size = New System.Drawing.Size(112, 40)
        Me.bt상세설명.TabIndex = 119
        Me.bt상세설명.TabStop = False
        Me.bt상세설명.Text = "사용법"
        Me.bt상세설명.UseVisualStyleBackColor = False
        '
        'frm거래표_4등분농수산
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(824, 654)
        Me.Controls.Add(Me.bt상세설명)
        Me.Controls.Add(Me.lb왼쪽여백)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cb폰트)
        Me.Controls.Add(Me.up왼쪽여백)
        Me.Controls.Add(Me.up하단조정)
        Me.Controls.Add(Me.up윗여백)
        Me.Controls.Add(Me.bt폰트변경)
        Me.Controls.Add(Me.btDefault)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(832, 600)
        Me.Name = "frm거래표_4등분농수산"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "거래명세서 4등분출력"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Fp거래, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp거래_S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up윗여백, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up하단조정, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.up왼쪽여백, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents btDefault As System.Windows.Forms.Button
    Friend WithEvents Fp거래 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fp거래_S As FarPoint.Win.Spread.SheetView
    Friend WithEvents bt폰트변경 As System.Windows.Forms.Button
    Friend WithEvents FontDlg As System.Windows.Forms.FontDialog
    Friend WithEvents up윗여백 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents up하단조정 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb왼쪽여백 As System.Windows.Forms.Label
    Friend WithEvents up왼쪽여백 As System.Windows.Forms.NumericUpDown
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents cb폰트 As System.Windows.Forms.ComboBox
    Friend WithEvents PrtDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents bt상세설명 As System.Windows.Forms.Button
End Class
