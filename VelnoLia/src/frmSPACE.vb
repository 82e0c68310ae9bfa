Imports System.Runtime.InteropServices.Marshal
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Management
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.ComponentModel
Imports Microsoft.Win32

Partial Public Class frmSPACE : Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        If ProtectedStrings.Verify(7504) Then
            Me.components = New System.ComponentModel.Container
            Dim cultureInfo4 As System.Globalization.CultureInfo
            Dim resources As System.ComponentModel.ComponentResourceManager
            Dim tipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            Dim tipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
            cultureInfo4 = New System.Globalization.CultureInfo(ProtectedStrings.Get(1350164), False)
            resources = New System.ComponentModel.ComponentResourceManager(GetType(frmSPACE))
            Me.TabControl1 = New System.Windows.Forms.TabControl
            Me.TabPage1 = New System.Windows.Forms.TabPage
            Me.Fp거래_상호 = New FarPoint.Win.Spread.FpSpread
            Me.Fp거래_상호_S = New FarPoint.Win.Spread.SheetView
            Me.Fp거래_품목48 = New FarPoint.Win.Spread.FpSpread
            Me.Fp거래_품목48S = New FarPoint.Win.Spread.SheetView
            Me.Fp거래_품목 = New FarPoint.Win.Spread.FpSpread
            Me.Fp거래_품목S = New FarPoint.Win.Spread.SheetView
            Me.TabPage2 = New System.Windows.Forms.TabPage
            Me.Fp세금_합계금액 = New FarPoint.Win.Spread.FpSpread
            Me.Fp세금_합계금액S = New FarPoint.Win.Spread.SheetView
            Me.Fp세금_책번호 = New FarPoint.Win.Spread.FpSpread
            Me.Fp세금_책번호S = New FarPoint.Win.Spread.SheetView
            Me.Fp세금_상호 = New FarPoint.Win.Spread.FpSpread
            Me.Fp세금_상호S = New FarPoint.Win.Spread.SheetView
            Me.Fp세금_품목 = New FarPoint.Win.Spread.FpSpread
            Me.Fp세금_품목S = New FarPoint.Win.Spread.SheetView
            Me.Fp세금_작성일 = New FarPoint.Win.Spread.FpSpread
            Me.Fp세금_작성일S = New FarPoint.Win.Spread.SheetView
            Me.TabPage3 = New System.Windows.Forms.TabPage
            Me.Fp회계전표 = New FarPoint.Win.Spread.FpSpread
            Me.FpS회계전표 = New FarPoint.Win.Spread.SheetView
            Me.TabPage4 = New System.Windows.Forms.TabPage
            Me.bt축산업체용 = New System.Windows.Forms.Button
            Me.bt4등분거래명세표 = New System.Windows.Forms.Button
            Me.bt저장 = New System.Windows.Forms.Button
            Me.bt취소 = New System.Windows.Forms.Button
            Me.bt테스트인쇄 = New System.Windows.Forms.Button
            Me.bt여백정보호출 = New System.Windows.Forms.Button
            Me.ck격자선 = New System.Windows.Forms.CheckBox
            Me.ck48라인 = New System.Windows.Forms.CheckBox
            Me.bt기본폰트 = New System.Windows.Forms.Button
            Me.FontDlg = New System.Windows.Forms.FontDialog
            Me.up윗여백 = New System.Windows.Forms.NumericUpDown
            Me.Label1 = New System.Windows.Forms.Label
            Me.Label2 = New System.Windows.Forms.Label
            Me.up하단조정 = New System.Windows.Forms.NumericUpDown
            Me.lb왼쪽여백 = New System.Windows.Forms.Label
            Me.up왼쪽여백 = New System.Windows.Forms.NumericUpDown
            Me.PrtDlg = New System.Windows.Forms.PrintDialog
            Me.lb양식종류 = New System.Windows.Forms.Label
            Me.cb프린터모델 = New System.Windows.Forms.ComboBox
            Me.cb폰트 = New System.Windows.Forms.ComboBox
            Me.ck공통폰트사용 = New System.Windows.Forms.CheckBox
            Me.bt상세설명 = New System.Windows.Forms.Button
            Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
            Me.pb확인 = New System.Windows.Forms.PictureBox
            Me.TabControl1.SuspendLayout()
            Me.TabPage1.SuspendLayout()
            CType(Me.Fp거래_상호, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp거래_상호_S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp거래_품목48, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp거래_품목48S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp거래_품목, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp거래_품목S, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabPage2.SuspendLayout()
            CType(Me.Fp세금_합계금액, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_합계금액S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_책번호, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_책번호S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_상호, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_상호S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_품목, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_품목S, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_작성일, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.Fp세금_작성일S, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabPage3.SuspendLayout()
            CType(Me.Fp회계전표, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.FpS회계전표, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TabPage4.SuspendLayout()
            CType(Me.up윗여백, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.up하단조정, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.up왼쪽여백, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.pb확인, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'TabControl1
            '
            Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.TabControl1.Controls.Add(Me.TabPage1)
            Me.TabControl1.Controls.Add(Me.TabPage2)
            Me.TabControl1.Controls.Add(Me.TabPage3)
            Me.TabControl1.Controls.Add(Me.TabPage4)
            Me.TabControl1.Location = New System.Drawing.Point(8, 8)
            Me.TabControl1.Name = ProtectedStrings.Get(1350178)
            Me.TabControl1.SelectedIndex = 0
            Me.TabControl1.Size = New System.Drawing.Size(688, 640)
            Me.TabControl1.TabIndex = 5
            '
            'TabPage1
            '
            Me.TabPage1.Controls.Add(Me.Fp거래_상호)
            Me.TabPage1.Controls.Add(Me.Fp거래_품목48)
            Me.TabPage1.Controls.Add(Me.Fp거래_품목)
            Me.TabPage1.Location = New System.Drawing.Point(4, 22)
            Me.TabPage1.Name = ProtectedStrings.Get(1350204)
            Me.TabPage1.Size = New System.Drawing.Size(680, 614)
            Me.TabPage1.TabIndex = 0
            Me.TabPage1.Text = ProtectedStrings.Get(1350224)
            Me.TabPage1.UseVisualStyleBackColor = True
            '
            'Fp거래_상호
            '
            Me.Fp거래_상호.AccessibleDescription = ProtectedStrings.Get(1350248)
            Me.Fp거래_상호.AllowDragDrop = True
            Me.Fp거래_상호.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp거래_상호.BackColor = System.Drawing.SystemColors.Control
            Me.Fp거래_상호.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp거래_상호.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp거래_상호.Location = New System.Drawing.Point(8, 8)
            Me.Fp거래_상호.Name = ProtectedStrings.Get(1350326)
            Me.Fp거래_상호.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래_상호_S})
            Me.Fp거래_상호.Size = New System.Drawing.Size(664, 248)
            Me.Fp거래_상호.TabIndex = 0
            Me.Fp거래_상호.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1350344), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp거래_상호.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp거래_상호.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp거래_상호.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1350360), 8.0!)
            Me.Fp거래_상호.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp거래_상호.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp거래_상호.TabStripRatio = 0.6
            tipAppearance8.BackColor = System.Drawing.SystemColors.Info
            tipAppearance8.Font = New System.Drawing.Font(ProtectedStrings.Get(1350376), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp거래_상호.TextTipAppearance = tipAppearance8
            Me.Fp거래_상호.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp거래_상호_S
            '
            Me.Fp거래_상호_S.Reset()
            Me.Fp거래_상호_S.SheetName = ProtectedStrings.Get(1350384)
            Me.Fp거래_상호_S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp거래_상호_S.ColumnCount = 17
            Me.Fp거래_상호_S.RowCount = 8
            Me.Fp거래_상호_S.AutoUpdateNotes = True
            Me.Fp거래_상호_S.Cells.Get(0, 0).ColumnSpan = 17
            Me.Fp거래_상호_S.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
            Me.Fp거래_상호_S.Cells.Get(0, 0).Value = ProtectedStrings.Get(1350390)
            Me.Fp거래_상호_S.Cells.Get(1, 0).BackColor = System.Drawing.Color.White
            Me.Fp거래_상호_S.Cells.Get(1, 0).RowSpan = 7
            Me.Fp거래_상호_S.Cells.Get(1, 1).ColumnSpan = 16
            Me.Fp거래_상호_S.Cells.Get(2, 1).RowSpan = 6
            Me.Fp거래_상호_S.Cells.Get(2, 1).Value = ProtectedStrings.Get(1350410)
            Me.Fp거래_상호_S.Cells.Get(2, 2).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(2, 2).Value = ProtectedStrings.Get(1350424)
            Me.Fp거래_상호_S.Cells.Get(2, 3).ColumnSpan = 5
            Me.Fp거래_상호_S.Cells.Get(2, 3).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(2, 8).RowSpan = 6
            Me.Fp거래_상호_S.Cells.Get(2, 8).Value = ProtectedStrings.Get(1350436)
            Me.Fp거래_상호_S.Cells.Get(2, 9).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(2, 9).Value = ProtectedStrings.Get(1350450)
            Me.Fp거래_상호_S.Cells.Get(2, 10).ColumnSpan = 5
            Me.Fp거래_상호_S.Cells.Get(2, 10).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(2, 15).Value = ProtectedStrings.Get(1350462)
            Me.Fp거래_상호_S.Cells.Get(3, 15).Value = ProtectedStrings.Get(1350472)
            Me.Fp거래_상호_S.Cells.Get(4, 2).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 2).Value = ProtectedStrings.Get(1350482)
            Me.Fp거래_상호_S.Cells.Get(4, 3).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 3).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 5).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 5).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 5).Value = ProtectedStrings.Get(1350498)
            Me.Fp거래_상호_S.Cells.Get(4, 6).Value = ProtectedStrings.Get(1350506)
            Me.Fp거래_상호_S.Cells.Get(4, 7).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 9).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 9).Value = ProtectedStrings.Get(1350514)
            Me.Fp거래_상호_S.Cells.Get(4, 10).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 10).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 12).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 12).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 12).Value = ProtectedStrings.Get(1350530)
            Me.Fp거래_상호_S.Cells.Get(4, 13).Value = ProtectedStrings.Get(1350538)
            Me.Fp거래_상호_S.Cells.Get(4, 14).RowSpan = 2
            Me.Fp거래_상호_S.Cells.Get(4, 15).Value = ProtectedStrings.Get(1350546)
            Me.Fp거래_상호_S.Cells.Get(5, 15).Value = ProtectedStrings.Get(1350556)
            Me.Fp거래_상호_S.Cells.Get(6, 2).Value = ProtectedStrings.Get(1350568)
            Me.Fp거래_상호_S.Cells.Get(6, 3).ColumnSpan = 5
            Me.Fp거래_상호_S.Cells.Get(6, 9).Value = ProtectedStrings.Get(1350584)
            Me.Fp거래_상호_S.Cells.Get(6, 10).ColumnSpan = 5
            Me.Fp거래_상호_S.Cells.Get(6, 16).Value = ProtectedStrings.Get(1350600)
            Me.Fp거래_상호_S.Cells.Get(7, 2).Value = ProtectedStrings.Get(1350624)
            Me.Fp거래_상호_S.Cells.Get(7, 4).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(7, 4).Value = ProtectedStrings.Get(1350640)
            Me.Fp거래_상호_S.Cells.Get(7, 6).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(7, 9).Value = ProtectedStrings.Get(1350648)
            Me.Fp거래_상호_S.Cells.Get(7, 11).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(7, 11).Value = ProtectedStrings.Get(1350664)
            Me.Fp거래_상호_S.Cells.Get(7, 13).ColumnSpan = 2
            Me.Fp거래_상호_S.Cells.Get(7, 15).Value = ProtectedStrings.Get(1350672)
            Me.Fp거래_상호_S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp거래_상호_S.Columns.Default.Width = 64.0!
            Me.Fp거래_상호_S.Columns.Get(0).Width = 18.0!
            Me.Fp거래_상호_S.Columns.Get(1).Width = 19.0!
            Me.Fp거래_상호_S.Columns.Get(2).Width = 52.0!
            Me.Fp거래_상호_S.Columns.Get(3).Width = 94.0!
            Me.Fp거래_상호_S.Columns.Get(4).Width = 24.0!
            Me.Fp거래_상호_S.Columns.Get(5).Width = 18.0!
            Me.Fp거래_상호_S.Columns.Get(6).Width = 25.0!
            Me.Fp거래_상호_S.Columns.Get(7).Width = 71.0!
            Me.Fp거래_상호_S.Columns.Get(8).Width = 21.0!
            Me.Fp거래_상호_S.Columns.Get(9).Width = 57.0!
            Me.Fp거래_상호_S.Columns.Get(10).Width = 98.0!
            Me.Fp거래_상호_S.Columns.Get(11).Width = 27.0!
            Me.Fp거래_상호_S.Columns.Get(12).Width = 16.0!
            Me.Fp거래_상호_S.Columns.Get(13).Width = 27.0!
            Me.Fp거래_상호_S.Columns.Get(14).Width = 63.0!
            Me.Fp거래_상호_S.Columns.Get(15).Width = 65.0!
            Me.Fp거래_상호_S.Columns.Get(16).Width = 129.0!
            Me.Fp거래_상호_S.FrozenRowCount = 1
            Me.Fp거래_상호_S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_상호_S.MaximumIterations = 100
            Me.Fp거래_상호_S.RowHeader.Columns.Default.Resizable = False
            Me.Fp거래_상호_S.Rows.Default.Height = 18.0!
            Me.Fp거래_상호_S.Rows.Get(2).Height = 20.0!
            Me.Fp거래_상호_S.Rows.Get(6).Height = 36.0!
            Me.Fp거래_상호_S.Rows.Get(7).Height = 37.0!
            Me.Fp거래_상호_S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_상호.SetViewportTopRow(0, 1)
            Me.Fp거래_상호.SetActiveViewport(-1, 0)
            '
            'Fp거래_품목48
            '
            Me.Fp거래_품목48.AccessibleDescription = ProtectedStrings.Get(1350684)
            Me.Fp거래_품목48.AllowDragDrop = True
            Me.Fp거래_품목48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.Fp거래_품목48.BackColor = System.Drawing.SystemColors.Control
            Me.Fp거래_품목48.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp거래_품목48.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp거래_품목48.Location = New System.Drawing.Point(8, 464)
            Me.Fp거래_품목48.Name = ProtectedStrings.Get(1350758)
            Me.Fp거래_품목48.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래_품목48S})
            Me.Fp거래_품목48.Size = New System.Drawing.Size(664, 143)
            Me.Fp거래_품목48.TabIndex = 2
            Me.Fp거래_품목48.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1350780), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp거래_품목48.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp거래_품목48.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp거래_품목48.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1350796), 8.0!)
            Me.Fp거래_품목48.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp거래_품목48.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp거래_품목48.TabStripRatio = 0.6
            tipAppearance9.BackColor = System.Drawing.SystemColors.Info
            tipAppearance9.Font = New System.Drawing.Font(ProtectedStrings.Get(1350812), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp거래_품목48.TextTipAppearance = tipAppearance9
            Me.Fp거래_품목48.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp거래_품목48S
            '
            Me.Fp거래_품목48S.Reset()
            Me.Fp거래_품목48S.SheetName = ProtectedStrings.Get(1350820)
            Me.Fp거래_품목48S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp거래_품목48S.ColumnCount = 8
            Me.Fp거래_품목48S.RowCount = 50
            Me.Fp거래_품목48S.AutoUpdateNotes = True
            Me.Fp거래_품목48S.Cells.Get(0, 0).RowSpan = 50
            Me.Fp거래_품목48S.Cells.Get(0, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(0, 1).Value = ProtectedStrings.Get(1350834)
            Me.Fp거래_품목48S.Cells.Get(0, 2).Value = ProtectedStrings.Get(1350842)
            Me.Fp거래_품목48S.Cells.Get(0, 3).Value = ProtectedStrings.Get(1350850)
            Me.Fp거래_품목48S.Cells.Get(0, 4).Value = ProtectedStrings.Get(1350858)
            Me.Fp거래_품목48S.Cells.Get(0, 5).Value = ProtectedStrings.Get(1350866)
            Me.Fp거래_품목48S.Cells.Get(0, 6).Value = ProtectedStrings.Get(1350878)
            Me.Fp거래_품목48S.Cells.Get(1, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(2, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(3, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(4, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(5, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(6, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(7, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(8, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(9, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(10, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(11, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(12, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(13, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(14, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(15, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(16, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(17, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(18, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(19, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(20, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(21, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(22, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(23, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(24, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(25, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(26, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(27, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(28, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(29, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(30, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(31, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(32, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(33, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(34, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(35, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(36, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(37, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(38, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(39, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(40, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(41, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(42, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(43, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(44, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(45, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(46, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(47, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(48, 1).ColumnSpan = 2
            Me.Fp거래_품목48S.Cells.Get(49, 1).Value = ProtectedStrings.Get(1350886)
            Me.Fp거래_품목48S.Cells.Get(49, 4).Value = ProtectedStrings.Get(1350896)
            Me.Fp거래_품목48S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp거래_품목48S.Columns.Default.Width = 64.0!
            Me.Fp거래_품목48S.Columns.Get(0).Width = 13.0!
            Me.Fp거래_품목48S.Columns.Get(2).Width = 256.0!
            Me.Fp거래_품목48S.Columns.Get(3).Width = 71.0!
            Me.Fp거래_품목48S.Columns.Get(4).Width = 72.0!
            Me.Fp거래_품목48S.Columns.Get(5).Width = 115.0!
            Me.Fp거래_품목48S.Columns.Get(6).Width = 101.0!
            Me.Fp거래_품목48S.FrozenRowCount = 1
            Me.Fp거래_품목48S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_품목48S.MaximumIterations = 100
            Me.Fp거래_품목48S.RowHeader.Columns.Default.Resizable = False
            Me.Fp거래_품목48S.Rows.Default.Height = 18.0!
            Me.Fp거래_품목48S.Rows.Get(1).Height = 27.0!
            Me.Fp거래_품목48S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_품목48.SetViewportTopRow(0, 1)
            Me.Fp거래_품목48.SetActiveViewport(-1, 0)
            '
            'Fp거래_품목
            '
            Me.Fp거래_품목.AccessibleDescription = ProtectedStrings.Get(1350904)
            Me.Fp거래_품목.AllowDragDrop = True
            Me.Fp거래_품목.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp거래_품목.BackColor = System.Drawing.SystemColors.Control
            Me.Fp거래_품목.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp거래_품목.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp거래_품목.Location = New System.Drawing.Point(8, 264)
            Me.Fp거래_품목.Name = ProtectedStrings.Get(1350974)
            Me.Fp거래_품목.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp거래_품목S})
            Me.Fp거래_품목.Size = New System.Drawing.Size(664, 193)
            Me.Fp거래_품목.TabIndex = 1
            Me.Fp거래_품목.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1350992), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp거래_품목.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp거래_품목.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp거래_품목.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351008), 8.0!)
            Me.Fp거래_품목.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp거래_품목.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp거래_품목.TabStripRatio = 0.6
            tipAppearance10.BackColor = System.Drawing.SystemColors.Info
            tipAppearance10.Font = New System.Drawing.Font(ProtectedStrings.Get(1351024), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp거래_품목.TextTipAppearance = tipAppearance10
            Me.Fp거래_품목.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp거래_품목S
            '
            Me.Fp거래_품목S.Reset()
            Me.Fp거래_품목S.SheetName = ProtectedStrings.Get(1351032)
            Me.Fp거래_품목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp거래_품목S.ColumnCount = 8
            Me.Fp거래_품목S.RowCount = 19
            Me.Fp거래_품목S.AutoUpdateNotes = True
            Me.Fp거래_품목S.Cells.Get(0, 0).RowSpan = 18
            Me.Fp거래_품목S.Cells.Get(0, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(0, 1).Value = ProtectedStrings.Get(1351046)
            Me.Fp거래_품목S.Cells.Get(0, 2).Value = ProtectedStrings.Get(1351054)
            Me.Fp거래_품목S.Cells.Get(0, 3).Value = ProtectedStrings.Get(1351062)
            Me.Fp거래_품목S.Cells.Get(0, 4).Value = ProtectedStrings.Get(1351070)
            Me.Fp거래_품목S.Cells.Get(0, 5).Value = ProtectedStrings.Get(1351078)
            Me.Fp거래_품목S.Cells.Get(0, 6).Value = ProtectedStrings.Get(1351090)
            Me.Fp거래_품목S.Cells.Get(1, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(2, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(3, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(4, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(5, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(6, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(7, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(8, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(9, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(10, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(11, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(12, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(13, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(14, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(15, 1).ColumnSpan = 2
            Me.Fp거래_품목S.Cells.Get(16, 1).Value = ProtectedStrings.Get(1351098)
            Me.Fp거래_품목S.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.Fp거래_품목S.Cells.Get(16, 4).Value = ProtectedStrings.Get(1351108)
            Me.Fp거래_품목S.Cells.Get(17, 1).ColumnSpan = 7
            Me.Fp거래_품목S.Cells.Get(18, 0).ColumnSpan = 8
            Me.Fp거래_품목S.Cells.Get(18, 0).ForeColor = System.Drawing.Color.Red
            Me.Fp거래_품목S.Cells.Get(18, 0).Value = ProtectedStrings.Get(1351116)
            Me.Fp거래_품목S.Cells.Get(18, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            Me.Fp거래_품목S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp거래_품목S.Columns.Default.Width = 64.0!
            Me.Fp거래_품목S.Columns.Get(0).Width = 13.0!
            Me.Fp거래_품목S.Columns.Get(2).Width = 256.0!
            Me.Fp거래_품목S.Columns.Get(3).Width = 71.0!
            Me.Fp거래_품목S.Columns.Get(4).Width = 72.0!
            Me.Fp거래_품목S.Columns.Get(5).Width = 115.0!
            Me.Fp거래_품목S.Columns.Get(6).Width = 101.0!
            Me.Fp거래_품목S.FrozenRowCount = 1
            Me.Fp거래_품목S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_품목S.MaximumIterations = 100
            Me.Fp거래_품목S.RowHeader.Columns.Default.Resizable = False
            Me.Fp거래_품목S.Rows.Default.Height = 18.0!
            Me.Fp거래_품목S.Rows.Get(16).Height = 27.0!
            Me.Fp거래_품목S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp거래_품목.SetViewportTopRow(0, 1)
            Me.Fp거래_품목.SetActiveViewport(-1, 0)
            '
            'TabPage2
            '
            Me.TabPage2.Controls.Add(Me.Fp세금_합계금액)
            Me.TabPage2.Controls.Add(Me.Fp세금_책번호)
            Me.TabPage2.Controls.Add(Me.Fp세금_상호)
            Me.TabPage2.Controls.Add(Me.Fp세금_품목)
            Me.TabPage2.Controls.Add(Me.Fp세금_작성일)
            Me.TabPage2.Location = New System.Drawing.Point(4, 22)
            Me.TabPage2.Name = ProtectedStrings.Get(1351154)
            Me.TabPage2.Size = New System.Drawing.Size(680, 614)
            Me.TabPage2.TabIndex = 1
            Me.TabPage2.Text = ProtectedStrings.Get(1351174)
            Me.TabPage2.UseVisualStyleBackColor = True
            '
            'Fp세금_합계금액
            '
            Me.Fp세금_합계금액.AccessibleDescription = ""
            Me.Fp세금_합계금액.AllowDragDrop = True
            Me.Fp세금_합계금액.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.Fp세금_합계금액.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp세금_합계금액.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp세금_합계금액.Location = New System.Drawing.Point(8, 496)
            Me.Fp세금_합계금액.Name = ProtectedStrings.Get(1351198)
            Me.Fp세금_합계금액.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세금_합계금액S})
            Me.Fp세금_합계금액.Size = New System.Drawing.Size(664, 111)
            Me.Fp세금_합계금액.TabIndex = 4
            Me.Fp세금_합계금액.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351220), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp세금_합계금액.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp세금_합계금액.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp세금_합계금액.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351236), 8.0!)
            Me.Fp세금_합계금액.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp세금_합계금액.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp세금_합계금액.TabStripRatio = 0.6
            tipAppearance11.BackColor = System.Drawing.SystemColors.Info
            tipAppearance11.Font = New System.Drawing.Font(ProtectedStrings.Get(1351252), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp세금_합계금액.TextTipAppearance = tipAppearance11
            Me.Fp세금_합계금액.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp세금_합계금액S
            '
            Me.Fp세금_합계금액S.Reset()
            Me.Fp세금_합계금액S.SheetName = ProtectedStrings.Get(1351260)
            Me.Fp세금_합계금액S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp세금_합계금액S.ColumnCount = 9
            Me.Fp세금_합계금액S.RowCount = 3
            Me.Fp세금_합계금액S.AutoUpdateNotes = True
            Me.Fp세금_합계금액S.Cells.Get(0, 0).RowSpan = 2
            Me.Fp세금_합계금액S.Cells.Get(0, 1).Value = ProtectedStrings.Get(1351266)
            Me.Fp세금_합계금액S.Cells.Get(0, 2).Value = ProtectedStrings.Get(1351278)
            Me.Fp세금_합계금액S.Cells.Get(0, 3).Value = ProtectedStrings.Get(1351290)
            Me.Fp세금_합계금액S.Cells.Get(0, 4).Value = ProtectedStrings.Get(1351302)
            Me.Fp세금_합계금액S.Cells.Get(0, 5).Value = ProtectedStrings.Get(1351314)
            Me.Fp세금_합계금액S.Cells.Get(0, 6).RowSpan = 2
            Me.Fp세금_합계금액S.Cells.Get(0, 6).Value = ProtectedStrings.Get(1351328)
            Me.Fp세금_합계금액S.Cells.Get(0, 7).RowSpan = 2
            Me.Fp세금_합계금액S.Cells.Get(0, 8).RowSpan = 2
            Me.Fp세금_합계금액S.Cells.Get(0, 8).Value = ProtectedStrings.Get(1351344)
            Me.Fp세금_합계금액S.Cells.Get(2, 0).ColumnSpan = 9
            Me.Fp세금_합계금액S.Cells.Get(2, 0).ForeColor = System.Drawing.Color.Red
            Me.Fp세금_합계금액S.Cells.Get(2, 0).Value = ProtectedStrings.Get(1351350)
            Me.Fp세금_합계금액S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp세금_합계금액S.Columns.Default.Width = 64.0!
            Me.Fp세금_합계금액S.Columns.Get(0).Width = 14.0!
            Me.Fp세금_합계금액S.Columns.Get(1).Width = 93.0!
            Me.Fp세금_합계금액S.Columns.Get(2).Width = 92.0!
            Me.Fp세금_합계금액S.Columns.Get(3).Width = 89.0!
            Me.Fp세금_합계금액S.Columns.Get(4).Width = 87.0!
            Me.Fp세금_합계금액S.Columns.Get(5).Width = 82.0!
            Me.Fp세금_합계금액S.Columns.Get(6).Width = 60.0!
            Me.Fp세금_합계금액S.Columns.Get(7).Width = 45.0!
            Me.Fp세금_합계금액S.Columns.Get(8).Width = 38.0!
            Me.Fp세금_합계금액S.FrozenRowCount = 1
            Me.Fp세금_합계금액S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_합계금액S.MaximumIterations = 100
            Me.Fp세금_합계금액S.RowHeader.Columns.Default.Resizable = False
            Me.Fp세금_합계금액S.Rows.Default.Height = 18.0!
            Me.Fp세금_합계금액S.Rows.Get(1).Height = 27.0!
            Me.Fp세금_합계금액S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_합계금액.SetViewportTopRow(0, 1)
            Me.Fp세금_합계금액.SetActiveViewport(-1, 0)
            '
            'Fp세금_책번호
            '
            Me.Fp세금_책번호.AccessibleDescription = ""
            Me.Fp세금_책번호.AllowDragDrop = True
            Me.Fp세금_책번호.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp세금_책번호.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp세금_책번호.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp세금_책번호.Location = New System.Drawing.Point(8, 8)
            Me.Fp세금_책번호.Name = ProtectedStrings.Get(1351372)
            Me.Fp세금_책번호.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세금_책번호S})
            Me.Fp세금_책번호.Size = New System.Drawing.Size(664, 120)
            Me.Fp세금_책번호.TabIndex = 0
            Me.Fp세금_책번호.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351392), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp세금_책번호.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp세금_책번호.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp세금_책번호.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351408), 8.0!)
            Me.Fp세금_책번호.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp세금_책번호.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp세금_책번호.TabStripRatio = 0.6
            tipAppearance12.BackColor = System.Drawing.SystemColors.Info
            tipAppearance12.Font = New System.Drawing.Font(ProtectedStrings.Get(1351424), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp세금_책번호.TextTipAppearance = tipAppearance12
            Me.Fp세금_책번호.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp세금_책번호S
            '
            Me.Fp세금_책번호S.Reset()
            Me.Fp세금_책번호S.SheetName = ProtectedStrings.Get(1351432)
            Me.Fp세금_책번호S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp세금_책번호S.ColumnCount = 10
            Me.Fp세금_책번호S.RowCount = 3
            Me.Fp세금_책번호S.AutoUpdateNotes = True
            Me.Fp세금_책번호S.Cells.Get(0, 0).ColumnSpan = 10
            Me.Fp세금_책번호S.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
            Me.Fp세금_책번호S.Cells.Get(0, 0).Value = ProtectedStrings.Get(1351438)
            Me.Fp세금_책번호S.Cells.Get(1, 0).RowSpan = 2
            Me.Fp세금_책번호S.Cells.Get(1, 1).RowSpan = 2
            Me.Fp세금_책번호S.Cells.Get(1, 1).Value = ProtectedStrings.Get(1351458)
            Me.Fp세금_책번호S.Cells.Get(1, 2).Value = ProtectedStrings.Get(1351472)
            Me.Fp세금_책번호S.Cells.Get(1, 3).ColumnSpan = 2
            Me.Fp세금_책번호S.Cells.Get(1, 5).Value = ProtectedStrings.Get(1351490)
            Me.Fp세금_책번호S.Cells.Get(1, 6).ColumnSpan = 3
            Me.Fp세금_책번호S.Cells.Get(1, 9).Value = ProtectedStrings.Get(1351496)
            Me.Fp세금_책번호S.Cells.Get(2, 2).Value = ProtectedStrings.Get(1351502)
            Me.Fp세금_책번호S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp세금_책번호S.Columns.Default.Width = 64.0!
            Me.Fp세금_책번호S.Columns.Get(0).Width = 20.0!
            Me.Fp세금_책번호S.Columns.Get(1).Width = 380.0!
            Me.Fp세금_책번호S.Columns.Get(2).Width = 70.0!
            Me.Fp세금_책번호S.Columns.Get(3).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(4).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(5).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(6).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(7).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(8).Width = 21.0!
            Me.Fp세금_책번호S.Columns.Get(9).Width = 24.0!
            Me.Fp세금_책번호S.FrozenRowCount = 1
            Me.Fp세금_책번호S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_책번호S.MaximumIterations = 100
            Me.Fp세금_책번호S.RowHeader.Columns.Default.Resizable = False
            Me.Fp세금_책번호S.Rows.Default.Height = 18.0!
            Me.Fp세금_책번호S.Rows.Get(1).Height = 27.0!
            Me.Fp세금_책번호S.Rows.Get(2).Height = 27.0!
            Me.Fp세금_책번호S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_책번호.SetViewportTopRow(0, 1)
            Me.Fp세금_책번호.SetActiveViewport(-1, 0)
            '
            'Fp세금_상호
            '
            Me.Fp세금_상호.AccessibleDescription = ""
            Me.Fp세금_상호.AllowDragDrop = True
            Me.Fp세금_상호.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp세금_상호.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp세금_상호.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp세금_상호.Location = New System.Drawing.Point(8, 128)
            Me.Fp세금_상호.Name = ProtectedStrings.Get(1351520)
            Me.Fp세금_상호.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세금_상호S})
            Me.Fp세금_상호.Size = New System.Drawing.Size(664, 184)
            Me.Fp세금_상호.TabIndex = 1
            Me.Fp세금_상호.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351538), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp세금_상호.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp세금_상호.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp세금_상호.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351554), 8.0!)
            Me.Fp세금_상호.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp세금_상호.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp세금_상호.TabStripRatio = 0.6
            tipAppearance13.BackColor = System.Drawing.SystemColors.Info
            tipAppearance13.Font = New System.Drawing.Font(ProtectedStrings.Get(1351570), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp세금_상호.TextTipAppearance = tipAppearance13
            Me.Fp세금_상호.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp세금_상호S
            '
            Me.Fp세금_상호S.Reset()
            Me.Fp세금_상호S.SheetName = ProtectedStrings.Get(1351578)
            Me.Fp세금_상호S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp세금_상호S.ColumnCount = 15
            Me.Fp세금_상호S.RowCount = 5
            Me.Fp세금_상호S.AutoUpdateNotes = True
            Me.Fp세금_상호S.Cells.Get(0, 0).ColumnSpan = 15
            Me.Fp세금_상호S.Cells.Get(1, 0).RowSpan = 4
            Me.Fp세금_상호S.Cells.Get(1, 1).RowSpan = 4
            Me.Fp세금_상호S.Cells.Get(1, 1).Value = ProtectedStrings.Get(1351584)
            Me.Fp세금_상호S.Cells.Get(1, 2).Value = ProtectedStrings.Get(1351598)
            Me.Fp세금_상호S.Cells.Get(1, 3).ColumnSpan = 5
            Me.Fp세금_상호S.Cells.Get(1, 8).RowSpan = 4
            Me.Fp세금_상호S.Cells.Get(1, 8).Value = ProtectedStrings.Get(1351610)
            Me.Fp세금_상호S.Cells.Get(1, 9).Value = ProtectedStrings.Get(1351624)
            Me.Fp세금_상호S.Cells.Get(1, 10).ColumnSpan = 5
            Me.Fp세금_상호S.Cells.Get(2, 2).Value = ProtectedStrings.Get(1351636)
            Me.Fp세금_상호S.Cells.Get(2, 3).ColumnSpan = 3
            Me.Fp세금_상호S.Cells.Get(2, 6).Value = ProtectedStrings.Get(1351652)
            Me.Fp세금_상호S.Cells.Get(2, 9).Value = ProtectedStrings.Get(1351660)
            Me.Fp세금_상호S.Cells.Get(2, 10).ColumnSpan = 3
            Me.Fp세금_상호S.Cells.Get(2, 13).Value = ProtectedStrings.Get(1351676)
            Me.Fp세금_상호S.Cells.Get(3, 2).Value = ProtectedStrings.Get(1351684)
            Me.Fp세금_상호S.Cells.Get(3, 3).ColumnSpan = 5
            Me.Fp세금_상호S.Cells.Get(3, 9).Value = ProtectedStrings.Get(1351700)
            Me.Fp세금_상호S.Cells.Get(3, 10).ColumnSpan = 5
            Me.Fp세금_상호S.Cells.Get(4, 2).Value = ProtectedStrings.Get(1351716)
            Me.Fp세금_상호S.Cells.Get(4, 4).Value = ProtectedStrings.Get(1351732)
            Me.Fp세금_상호S.Cells.Get(4, 5).ColumnSpan = 3
            Me.Fp세금_상호S.Cells.Get(4, 9).Value = ProtectedStrings.Get(1351740)
            Me.Fp세금_상호S.Cells.Get(4, 11).Value = ProtectedStrings.Get(1351756)
            Me.Fp세금_상호S.Cells.Get(4, 12).ColumnSpan = 3
            Me.Fp세금_상호S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp세금_상호S.Columns.Default.Width = 64.0!
            Me.Fp세금_상호S.Columns.Get(0).Width = 18.0!
            Me.Fp세금_상호S.Columns.Get(1).Width = 19.0!
            Me.Fp세금_상호S.Columns.Get(2).Width = 55.0!
            Me.Fp세금_상호S.Columns.Get(3).Width = 98.0!
            Me.Fp세금_상호S.Columns.Get(4).Width = 28.0!
            Me.Fp세금_상호S.Columns.Get(5).Width = 12.0!
            Me.Fp세금_상호S.Columns.Get(6).Width = 29.0!
            Me.Fp세금_상호S.Columns.Get(7).Width = 66.0!
            Me.Fp세금_상호S.Columns.Get(8).Width = 21.0!
            Me.Fp세금_상호S.Columns.Get(9).Width = 55.0!
            Me.Fp세금_상호S.Columns.Get(10).Width = 106.0!
            Me.Fp세금_상호S.Columns.Get(11).Width = 31.0!
            Me.Fp세금_상호S.Columns.Get(12).Width = 11.0!
            Me.Fp세금_상호S.Columns.Get(13).Width = 27.0!
            Me.Fp세금_상호S.Columns.Get(14).Width = 110.0!
            Me.Fp세금_상호S.FrozenRowCount = 1
            Me.Fp세금_상호S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_상호S.MaximumIterations = 100
            Me.Fp세금_상호S.RowHeader.Columns.Default.Resizable = False
            Me.Fp세금_상호S.Rows.Default.Height = 18.0!
            Me.Fp세금_상호S.Rows.Get(1).Height = 30.0!
            Me.Fp세금_상호S.Rows.Get(2).Height = 28.0!
            Me.Fp세금_상호S.Rows.Get(3).Height = 36.0!
            Me.Fp세금_상호S.Rows.Get(4).Height = 37.0!
            Me.Fp세금_상호S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_상호.SetViewportTopRow(0, 1)
            Me.Fp세금_상호.SetActiveViewport(-1, 0)
            '
            'Fp세금_품목
            '
            Me.Fp세금_품목.AccessibleDescription = ""
            Me.Fp세금_품목.AllowDragDrop = True
            Me.Fp세금_품목.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp세금_품목.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp세금_품목.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp세금_품목.Location = New System.Drawing.Point(8, 408)
            Me.Fp세금_품목.Name = ProtectedStrings.Get(1351764)
            Me.Fp세금_품목.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세금_품목S})
            Me.Fp세금_품목.Size = New System.Drawing.Size(664, 88)
            Me.Fp세금_품목.TabIndex = 3
            Me.Fp세금_품목.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351782), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp세금_품목.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp세금_품목.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp세금_품목.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351798), 8.0!)
            Me.Fp세금_품목.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp세금_품목.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp세금_품목.TabStripRatio = 0.6
            tipAppearance14.BackColor = System.Drawing.SystemColors.Info
            tipAppearance14.Font = New System.Drawing.Font(ProtectedStrings.Get(1351814), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp세금_품목.TextTipAppearance = tipAppearance14
            Me.Fp세금_품목.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp세금_품목S
            '
            Me.Fp세금_품목S.Reset()
            Me.Fp세금_품목S.SheetName = ProtectedStrings.Get(1351822)
            Me.Fp세금_품목S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp세금_품목S.ColumnCount = 10
            Me.Fp세금_품목S.RowCount = 5
            Me.Fp세금_품목S.AutoUpdateNotes = True
            Me.Fp세금_품목S.Cells.Get(0, 0).RowSpan = 5
            Me.Fp세금_품목S.Cells.Get(0, 1).Value = ProtectedStrings.Get(1351828)
            Me.Fp세금_품목S.Cells.Get(0, 2).Value = ProtectedStrings.Get(1351834)
            Me.Fp세금_품목S.Cells.Get(0, 3).Value = ProtectedStrings.Get(1351840)
            Me.Fp세금_품목S.Cells.Get(0, 4).Value = ProtectedStrings.Get(1351848)
            Me.Fp세금_품목S.Cells.Get(0, 5).Value = ProtectedStrings.Get(1351856)
            Me.Fp세금_품목S.Cells.Get(0, 6).Value = ProtectedStrings.Get(1351864)
            Me.Fp세금_품목S.Cells.Get(0, 7).Value = ProtectedStrings.Get(1351872)
            Me.Fp세금_품목S.Cells.Get(0, 8).Value = ProtectedStrings.Get(1351884)
            Me.Fp세금_품목S.Cells.Get(0, 9).Value = ProtectedStrings.Get(1351892)
            Me.Fp세금_품목S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp세금_품목S.Columns.Default.Width = 64.0!
            Me.Fp세금_품목S.Columns.Get(0).Width = 13.0!
            Me.Fp세금_품목S.Columns.Get(1).Width = 21.0!
            Me.Fp세금_품목S.Columns.Get(2).Width = 21.0!
            Me.Fp세금_품목S.Columns.Get(3).Width = 104.0!
            Me.Fp세금_품목S.Columns.Get(4).Width = 57.0!
            Me.Fp세금_품목S.Columns.Get(5).Width = 44.0!
            Me.Fp세금_품목S.Columns.Get(6).Width = 58.0!
            Me.Fp세금_품목S.Columns.Get(7).Width = 98.0!
            Me.Fp세금_품목S.Columns.Get(8).Width = 84.0!
            Me.Fp세금_품목S.Columns.Get(9).Width = 56.0!
            Me.Fp세금_품목S.FrozenRowCount = 1
            Me.Fp세금_품목S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_품목S.MaximumIterations = 100
            Me.Fp세금_품목S.RowHeader.Columns.Default.Resizable = False
            Me.Fp세금_품목S.Rows.Default.Height = 18.0!
            Me.Fp세금_품목S.Rows.Get(1).Height = 27.0!
            Me.Fp세금_품목S.Rows.Get(2).Height = 27.0!
            Me.Fp세금_품목S.Rows.Get(3).Height = 27.0!
            Me.Fp세금_품목S.Rows.Get(4).Height = 27.0!
            Me.Fp세금_품목S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_품목.SetViewportTopRow(0, 1)
            Me.Fp세금_품목.SetActiveViewport(-1, 0)
            '
            'Fp세금_작성일
            '
            Me.Fp세금_작성일.AccessibleDescription = ""
            Me.Fp세금_작성일.AllowDragDrop = True
            Me.Fp세금_작성일.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Fp세금_작성일.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp세금_작성일.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp세금_작성일.Location = New System.Drawing.Point(8, 312)
            Me.Fp세금_작성일.Name = ProtectedStrings.Get(1351900)
            Me.Fp세금_작성일.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fp세금_작성일S})
            Me.Fp세금_작성일.Size = New System.Drawing.Size(664, 96)
            Me.Fp세금_작성일.TabIndex = 2
            Me.Fp세금_작성일.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351920), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp세금_작성일.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp세금_작성일.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp세금_작성일.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1351936), 8.0!)
            Me.Fp세금_작성일.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp세금_작성일.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp세금_작성일.TabStripRatio = 0.6
            tipAppearance15.BackColor = System.Drawing.SystemColors.Info
            tipAppearance15.Font = New System.Drawing.Font(ProtectedStrings.Get(1351952), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp세금_작성일.TextTipAppearance = tipAppearance15
            Me.Fp세금_작성일.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'Fp세금_작성일S
            '
            Me.Fp세금_작성일S.Reset()
            Me.Fp세금_작성일S.SheetName = ProtectedStrings.Get(1351960)
            Me.Fp세금_작성일S.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.Fp세금_작성일S.ColumnCount = 28
            Me.Fp세금_작성일S.RowCount = 3
            Me.Fp세금_작성일S.AutoUpdateNotes = True
            Me.Fp세금_작성일S.Cells.Get(0, 0).RowSpan = 3
            Me.Fp세금_작성일S.Cells.Get(0, 1).ColumnSpan = 3
            Me.Fp세금_작성일S.Cells.Get(0, 1).Value = ProtectedStrings.Get(1351966)
            Me.Fp세금_작성일S.Cells.Get(0, 4).ColumnSpan = 12
            Me.Fp세금_작성일S.Cells.Get(0, 4).Value = ProtectedStrings.Get(1351974)
            Me.Fp세금_작성일S.Cells.Get(0, 16).RowSpan = 3
            Me.Fp세금_작성일S.Cells.Get(0, 17).ColumnSpan = 10
            Me.Fp세금_작성일S.Cells.Get(0, 17).Value = ProtectedStrings.Get(1351986)
            Me.Fp세금_작성일S.Cells.Get(0, 27).Value = ProtectedStrings.Get(1351994)
            Me.Fp세금_작성일S.Cells.Get(1, 1).Value = ProtectedStrings.Get(1352002)
            Me.Fp세금_작성일S.Cells.Get(1, 2).Value = ProtectedStrings.Get(1352008)
            Me.Fp세금_작성일S.Cells.Get(1, 3).Value = ProtectedStrings.Get(1352014)
            Me.Fp세금_작성일S.Cells.Get(1, 4).Value = ProtectedStrings.Get(1352020)
            Me.Fp세금_작성일S.Cells.Get(1, 5).Value = ProtectedStrings.Get(1352030)
            Me.Fp세금_작성일S.Cells.Get(1, 6).Value = ProtectedStrings.Get(1352036)
            Me.Fp세금_작성일S.Cells.Get(1, 7).Value = ProtectedStrings.Get(1352042)
            Me.Fp세금_작성일S.Cells.Get(1, 8).Value = ProtectedStrings.Get(1352048)
            Me.Fp세금_작성일S.Cells.Get(1, 9).Value = ProtectedStrings.Get(1352054)
            Me.Fp세금_작성일S.Cells.Get(1, 10).Value = ProtectedStrings.Get(1352060)
            Me.Fp세금_작성일S.Cells.Get(1, 11).Value = ProtectedStrings.Get(1352066)
            Me.Fp세금_작성일S.Cells.Get(1, 12).Value = ProtectedStrings.Get(1352072)
            Me.Fp세금_작성일S.Cells.Get(1, 13).Value = ProtectedStrings.Get(1352078)
            Me.Fp세금_작성일S.Cells.Get(1, 14).Value = ProtectedStrings.Get(1352084)
            Me.Fp세금_작성일S.Cells.Get(1, 15).Value = ProtectedStrings.Get(1352090)
            Me.Fp세금_작성일S.Cells.Get(1, 17).Value = ProtectedStrings.Get(1352096)
            Me.Fp세금_작성일S.Cells.Get(1, 18).Value = ProtectedStrings.Get(1352102)
            Me.Fp세금_작성일S.Cells.Get(1, 19).Value = ProtectedStrings.Get(1352108)
            Me.Fp세금_작성일S.Cells.Get(1, 20).Value = ProtectedStrings.Get(1352114)
            Me.Fp세금_작성일S.Cells.Get(1, 21).Value = ProtectedStrings.Get(1352120)
            Me.Fp세금_작성일S.Cells.Get(1, 22).Value = ProtectedStrings.Get(1352126)
            Me.Fp세금_작성일S.Cells.Get(1, 23).Value = ProtectedStrings.Get(1352132)
            Me.Fp세금_작성일S.Cells.Get(1, 24).Value = ProtectedStrings.Get(1352138)
            Me.Fp세금_작성일S.Cells.Get(1, 25).Value = ProtectedStrings.Get(1352144)
            Me.Fp세금_작성일S.Cells.Get(1, 26).Value = ProtectedStrings.Get(1352150)
            Me.Fp세금_작성일S.Cells.Get(1, 27).RowSpan = 2
            Me.Fp세금_작성일S.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.Fp세금_작성일S.Columns.Default.Width = 64.0!
            Me.Fp세금_작성일S.Columns.Get(0).Width = 11.0!
            Me.Fp세금_작성일S.Columns.Get(1).Width = 43.0!
            Me.Fp세금_작성일S.Columns.Get(2).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(3).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(4).Width = 42.0!
            Me.Fp세금_작성일S.Columns.Get(5).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(6).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(7).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(8).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(9).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(10).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(11).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(12).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(13).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(14).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(15).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(16).Width = 9.0!
            Me.Fp세금_작성일S.Columns.Get(17).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(18).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(19).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(20).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(21).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(22).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(23).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(24).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(25).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(26).Width = 21.0!
            Me.Fp세금_작성일S.Columns.Get(27).Width = 79.0!
            Me.Fp세금_작성일S.FrozenRowCount = 1
            Me.Fp세금_작성일S.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_작성일S.MaximumIterations = 100
            Me.Fp세금_작성일S.RowHeader.Columns.Default.Resizable = False
            Me.Fp세금_작성일S.Rows.Default.Height = 18.0!
            Me.Fp세금_작성일S.Rows.Get(2).Height = 27.0!
            Me.Fp세금_작성일S.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp세금_작성일.SetViewportTopRow(0, 1)
            Me.Fp세금_작성일.SetActiveViewport(-1, 0)
            '
            'TabPage3
            '
            Me.TabPage3.Controls.Add(Me.Fp회계전표)
            Me.TabPage3.Location = New System.Drawing.Point(4, 22)
            Me.TabPage3.Name = ProtectedStrings.Get(1352156)
            Me.TabPage3.Size = New System.Drawing.Size(680, 614)
            Me.TabPage3.TabIndex = 2
            Me.TabPage3.Text = ProtectedStrings.Get(1352176)
            Me.TabPage3.UseVisualStyleBackColor = True
            '
            'Fp회계전표
            '
            Me.Fp회계전표.AccessibleDescription = ProtectedStrings.Get(1352188)
            Me.Fp회계전표.AllowDragDrop = True
            Me.Fp회계전표.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
            Me.Fp회계전표.BackColor = System.Drawing.SystemColors.Control
            Me.Fp회계전표.BorderCollapse = FarPoint.Win.Spread.BorderCollapse.Collapse
            Me.Fp회계전표.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            Me.Fp회계전표.Location = New System.Drawing.Point(8, 16)
            Me.Fp회계전표.Name = ProtectedStrings.Get(1352256)
            Me.Fp회계전표.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS회계전표})
            Me.Fp회계전표.Size = New System.Drawing.Size(664, 591)
            Me.Fp회계전표.TabIndex = 2
            Me.Fp회계전표.TabStrip.ActiveSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1352272), 8.0!, System.Drawing.FontStyle.Bold)
            Me.Fp회계전표.TabStrip.ActiveSheetTab.Size = -1
            Me.Fp회계전표.TabStrip.ButtonPolicy = CType(2, FarPoint.Win.Spread.TabStripButtonPolicy)
            Me.Fp회계전표.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font(ProtectedStrings.Get(1352288), 8.0!)
            Me.Fp회계전표.TabStrip.DefaultSheetTab.Size = -1
            Me.Fp회계전표.TabStripPolicy = CType(1, FarPoint.Win.Spread.TabStripPolicy)
            Me.Fp회계전표.TabStripRatio = 0.6
            tipAppearance16.BackColor = System.Drawing.SystemColors.Info
            tipAppearance16.Font = New System.Drawing.Font(ProtectedStrings.Get(1352304), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            tipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
            Me.Fp회계전표.TextTipAppearance = tipAppearance16
            Me.Fp회계전표.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
            '
            'FpS회계전표
            '
            Me.FpS회계전표.Reset()
            Me.FpS회계전표.SheetName = ProtectedStrings.Get(1352312)
            Me.FpS회계전표.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
            Me.FpS회계전표.ColumnCount = 11
            Me.FpS회계전표.RowCount = 25
            Me.FpS회계전표.AutoUpdateNotes = True
            Me.FpS회계전표.Cells.Get(0, 0).ColumnSpan = 11
            Me.FpS회계전표.Cells.Get(0, 0).ForeColor = System.Drawing.Color.Red
            Me.FpS회계전표.Cells.Get(0, 0).Value = ProtectedStrings.Get(1352326)
            Me.FpS회계전표.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            Me.FpS회계전표.Cells.Get(0, 1).Value = ProtectedStrings.Get(1352346)
            Me.FpS회계전표.Cells.Get(0, 3).Value = ProtectedStrings.Get(1352354)
            Me.FpS회계전표.Cells.Get(0, 5).Value = ProtectedStrings.Get(1352362)
            Me.FpS회계전표.Cells.Get(0, 9).Value = ProtectedStrings.Get(1352370)
            Me.FpS회계전표.Cells.Get(0, 10).Value = ProtectedStrings.Get(1352382)
            Me.FpS회계전표.Cells.Get(1, 0).RowSpan = 23
            Me.FpS회계전표.Cells.Get(1, 5).ColumnSpan = 3
            Me.FpS회계전표.Cells.Get(1, 5).Font = New System.Drawing.Font(ProtectedStrings.Get(1352390), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.FpS회계전표.Cells.Get(1, 5).Value = ProtectedStrings.Get(1352398)
            Me.FpS회계전표.Cells.Get(2, 1).ColumnSpan = 11
            Me.FpS회계전표.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 2).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 2).Value = ProtectedStrings.Get(1352406)
            Me.FpS회계전표.Cells.Get(3, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 5).Value = ProtectedStrings.Get(1352414)
            Me.FpS회계전표.Cells.Get(3, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 6).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(3, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            CType(Me.FpS회계전표.Cells.Get(3, 6).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
            Me.FpS회계전표.Cells.Get(3, 6).ParseFormatString = ProtectedStrings.Get(1352422)
            Me.FpS회계전표.Cells.Get(3, 6).Value = 2006
            Me.FpS회계전표.Cells.Get(3, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 7).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(3, 7).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            CType(Me.FpS회계전표.Cells.Get(3, 7).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
            Me.FpS회계전표.Cells.Get(3, 7).ParseFormatString = ProtectedStrings.Get(1352428)
            Me.FpS회계전표.Cells.Get(3, 7).Value = 5
            Me.FpS회계전표.Cells.Get(3, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(3, 8).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(3, 8).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            CType(Me.FpS회계전표.Cells.Get(3, 8).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
            Me.FpS회계전표.Cells.Get(3, 8).ParseFormatString = ProtectedStrings.Get(1352434)
            Me.FpS회계전표.Cells.Get(3, 8).Value = 24
            Me.FpS회계전표.Cells.Get(4, 1).ColumnSpan = 11
            Me.FpS회계전표.Cells.Get(5, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(5, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(5, 1).Value = ProtectedStrings.Get(1352440)
            Me.FpS회계전표.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(5, 3).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(5, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(5, 3).ParseFormatString = ProtectedStrings.Get(1352454)
            Me.FpS회계전표.Cells.Get(5, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(5, 3).Value = 1234500
            Me.FpS회계전표.Cells.Get(5, 4).RowSpan = 19
            Me.FpS회계전표.Cells.Get(5, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(5, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(5, 5).Locked = False
            Me.FpS회계전표.Cells.Get(5, 5).Value = ProtectedStrings.Get(1352460)
            Me.FpS회계전표.Cells.Get(5, 6).Locked = False
            Me.FpS회계전표.Cells.Get(5, 7).Locked = False
            Me.FpS회계전표.Cells.Get(5, 8).Locked = False
            Me.FpS회계전표.Cells.Get(5, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(5, 9).Value = ProtectedStrings.Get(1352476)
            Me.FpS회계전표.Cells.Get(5, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(5, 10).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(5, 10).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(5, 10).ParseFormatString = ProtectedStrings.Get(1352490)
            Me.FpS회계전표.Cells.Get(5, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(5, 10).Value = 1234500
            Me.FpS회계전표.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(6, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(6, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(6, 5).Value = ProtectedStrings.Get(1352496)
            Me.FpS회계전표.Cells.Get(6, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(7, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(7, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(7, 1).Value = ProtectedStrings.Get(1352518)
            Me.FpS회계전표.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(7, 3).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(7, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(7, 3).ParseFormatString = ProtectedStrings.Get(1352532)
            Me.FpS회계전표.Cells.Get(7, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(7, 3).Value = 1234500
            Me.FpS회계전표.Cells.Get(7, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(7, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(7, 5).Value = ProtectedStrings.Get(1352538)
            Me.FpS회계전표.Cells.Get(7, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(7, 9).Value = ProtectedStrings.Get(1352554)
            Me.FpS회계전표.Cells.Get(7, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(7, 10).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(7, 10).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(7, 10).ParseFormatString = ProtectedStrings.Get(1352568)
            Me.FpS회계전표.Cells.Get(7, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(7, 10).Value = 1234500
            Me.FpS회계전표.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(8, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(8, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(8, 5).Value = ProtectedStrings.Get(1352574)
            Me.FpS회계전표.Cells.Get(8, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(9, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(9, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(9, 1).Value = ProtectedStrings.Get(1352596)
            Me.FpS회계전표.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(9, 3).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(9, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(9, 3).ParseFormatString = ProtectedStrings.Get(1352610)
            Me.FpS회계전표.Cells.Get(9, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(9, 3).Value = 1234500
            Me.FpS회계전표.Cells.Get(9, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(9, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(9, 5).Value = ProtectedStrings.Get(1352616)
            Me.FpS회계전표.Cells.Get(9, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(9, 9).Value = ProtectedStrings.Get(1352632)
            Me.FpS회계전표.Cells.Get(9, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(9, 10).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(9, 10).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(9, 10).ParseFormatString = ProtectedStrings.Get(1352646)
            Me.FpS회계전표.Cells.Get(9, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(9, 10).Value = 1234500
            Me.FpS회계전표.Cells.Get(10, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(10, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(10, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(10, 5).Value = ProtectedStrings.Get(1352652)
            Me.FpS회계전표.Cells.Get(10, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(11, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(11, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(11, 1).Value = ProtectedStrings.Get(1352674)
            Me.FpS회계전표.Cells.Get(11, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(11, 3).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(11, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(11, 3).ParseFormatString = ProtectedStrings.Get(1352688)
            Me.FpS회계전표.Cells.Get(11, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(11, 3).Value = 1234500
            Me.FpS회계전표.Cells.Get(11, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(11, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(11, 5).Value = ProtectedStrings.Get(1352694)
            Me.FpS회계전표.Cells.Get(11, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(11, 9).Value = ProtectedStrings.Get(1352710)
            Me.FpS회계전표.Cells.Get(11, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(11, 10).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(11, 10).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(11, 10).ParseFormatString = ProtectedStrings.Get(1352724)
            Me.FpS회계전표.Cells.Get(11, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(11, 10).Value = 1234500
            Me.FpS회계전표.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(12, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(12, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(12, 5).Value = ProtectedStrings.Get(1352730)
            Me.FpS회계전표.Cells.Get(12, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(13, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(13, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(13, 1).Value = ProtectedStrings.Get(1352752)
            Me.FpS회계전표.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(13, 3).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(13, 3).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(13, 3).ParseFormatString = ProtectedStrings.Get(1352766)
            Me.FpS회계전표.Cells.Get(13, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(13, 3).Value = 1234500
            Me.FpS회계전표.Cells.Get(13, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(13, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(13, 5).Value = ProtectedStrings.Get(1352772)
            Me.FpS회계전표.Cells.Get(13, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(13, 9).Value = ProtectedStrings.Get(1352788)
            Me.FpS회계전표.Cells.Get(13, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(13, 10).ParseFormatInfo = CType(cultureInfo4.NumberFormat.Clone, System.Globalization.NumberFormatInfo)
            CType(Me.FpS회계전표.Cells.Get(13, 10).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
            Me.FpS회계전표.Cells.Get(13, 10).ParseFormatString = ProtectedStrings.Get(1352802)
            Me.FpS회계전표.Cells.Get(13, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(13, 10).Value = 1234500
            Me.FpS회계전표.Cells.Get(14, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(14, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
            Me.FpS회계전표.Cells.Get(14, 5).Value = ProtectedStrings.Get(1352808)
            Me.FpS회계전표.Cells.Get(15, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(15, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(15, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(15, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(15, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(15, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(16, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(17, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(17, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(17, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(17, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(17, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(17, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(18, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(19, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(19, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(19, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(19, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(19, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(19, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(20, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(21, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(21, 1).RowSpan = 2
            Me.FpS회계전표.Cells.Get(21, 3).RowSpan = 2
            Me.FpS회계전표.Cells.Get(21, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(21, 9).RowSpan = 2
            Me.FpS회계전표.Cells.Get(21, 10).RowSpan = 2
            Me.FpS회계전표.Cells.Get(22, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(23, 1).ColumnSpan = 2
            Me.FpS회계전표.Cells.Get(23, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(23, 3).Value = ProtectedStrings.Get(1352830)
            Me.FpS회계전표.Cells.Get(23, 5).ColumnSpan = 4
            Me.FpS회계전표.Cells.Get(23, 5).Value = ProtectedStrings.Get(1352846)
            Me.FpS회계전표.Cells.Get(23, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
            Me.FpS회계전표.Cells.Get(23, 10).Value = ProtectedStrings.Get(1352854)
            Me.FpS회계전표.Cells.Get(24, 0).ColumnSpan = 11
            Me.FpS회계전표.Cells.Get(24, 0).ForeColor = System.Drawing.Color.Red
            Me.FpS회계전표.Cells.Get(24, 0).Value = ProtectedStrings.Get(1352870)
            Me.FpS회계전표.Cells.Get(24, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            Me.FpS회계전표.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            Me.FpS회계전표.Columns.Default.Width = 64.0!
            Me.FpS회계전표.Columns.Get(0).Width = 13.0!
            Me.FpS회계전표.Columns.Get(1).Width = 66.0!
            Me.FpS회계전표.Columns.Get(3).Width = 106.0!
            Me.FpS회계전표.Columns.Get(4).Width = 19.0!
            Me.FpS회계전표.Columns.Get(5).Width = 57.0!
            Me.FpS회계전표.Columns.Get(9).Width = 115.0!
            Me.FpS회계전표.Columns.Get(10).Width = 135.0!
            Me.FpS회계전표.FrozenRowCount = 1
            Me.FpS회계전표.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.FpS회계전표.MaximumIterations = 100
            Me.FpS회계전표.RowHeader.Columns.Default.Resizable = False
            Me.FpS회계전표.Rows.Default.Height = 18.0!
            Me.FpS회계전표.Rows.Get(1).Height = 27.0!
            Me.FpS회계전표.Rows.Get(23).Height = 37.0!
            Me.FpS회계전표.StartingColumnNumber = 0
            Me.FpS회계전표.StartingRowNumber = 0
            Me.FpS회계전표.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black)
            Me.Fp회계전표.SetViewportTopRow(0, 1)
            Me.Fp회계전표.SetActiveViewport(-1, 0)
            '
            'TabPage4
            '
            Me.TabPage4.Controls.Add(Me.bt축산업체용)
            Me.TabPage4.Controls.Add(Me.bt4등분거래명세표)
            Me.TabPage4.Location = New System.Drawing.Point(4, 22)
            Me.TabPage4.Name = ProtectedStrings.Get(1352892)
            Me.TabPage4.Size = New System.Drawing.Size(680, 614)
            Me.TabPage4.TabIndex = 3
            Me.TabPage4.Text = ProtectedStrings.Get(1352912)
            Me.TabPage4.UseVisualStyleBackColor = True
            '
            'bt축산업체용
            '
            Me.bt축산업체용.ForeColor = System.Drawing.Color.Red
            Me.bt축산업체용.Location = New System.Drawing.Point(244, 27)
            Me.bt축산업체용.Name = ProtectedStrings.Get(1352932)
            Me.bt축산업체용.Size = New System.Drawing.Size(157, 42)
            Me.bt축산업체용.TabIndex = 1
            Me.bt축산업체용.Text = ProtectedStrings.Get(1352950)
            Me.bt축산업체용.UseVisualStyleBackColor = True
            '
            'bt4등분거래명세표
            '
            Me.bt4등분거래명세표.Location = New System.Drawing.Point(31, 27)
            Me.bt4등분거래명세표.Name = ProtectedStrings.Get(1353002)
            Me.bt4등분거래명세표.Size = New System.Drawing.Size(157, 23)
            Me.bt4등분거래명세표.TabIndex = 0
            Me.bt4등분거래명세표.Text = ProtectedStrings.Get(1353026)
            Me.bt4등분거래명세표.UseVisualStyleBackColor = True
            '
            'bt저장
            '
            Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt저장.Image = CType(resources.GetObject(ProtectedStrings.Get(1353048)), System.Drawing.Image)
            Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt저장.Location = New System.Drawing.Point(704, 24)
            Me.bt저장.Name = ProtectedStrings.Get(1353072)
            Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.bt저장.Size = New System.Drawing.Size(112, 40)
            Me.bt저장.TabIndex = 0
            Me.bt저장.Text = ProtectedStrings.Get(1353084)
            '
            'bt취소
            '
            Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt취소.Image = CType(resources.GetObject(ProtectedStrings.Get(1353100)), System.Drawing.Image)
            Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt취소.Location = New System.Drawing.Point(704, 72)
            Me.bt취소.Name = ProtectedStrings.Get(1353124)
            Me.bt취소.Size = New System.Drawing.Size(112, 40)
            Me.bt취소.TabIndex = 1
            Me.bt취소.Text = ProtectedStrings.Get(1353136)
            '
            'bt테스트인쇄
            '
            Me.bt테스트인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt테스트인쇄.Image = CType(resources.GetObject(ProtectedStrings.Get(1353152)), System.Drawing.Image)
            Me.bt테스트인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt테스트인쇄.Location = New System.Drawing.Point(704, 560)
            Me.bt테스트인쇄.Name = ProtectedStrings.Get(1353182)
            Me.bt테스트인쇄.Size = New System.Drawing.Size(112, 40)
            Me.bt테스트인쇄.TabIndex = 3
            Me.bt테스트인쇄.Text = ProtectedStrings.Get(1353200)
            '
            'bt여백정보호출
            '
            Me.bt여백정보호출.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt여백정보호출.Image = CType(resources.GetObject(ProtectedStrings.Get(1353222)), System.Drawing.Image)
            Me.bt여백정보호출.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt여백정보호출.Location = New System.Drawing.Point(704, 416)
            Me.bt여백정보호출.Name = ProtectedStrings.Get(1353254)
            Me.bt여백정보호출.Size = New System.Drawing.Size(112, 40)
            Me.bt여백정보호출.TabIndex = 2
            Me.bt여백정보호출.Text = ProtectedStrings.Get(1353274)
            Me.ToolTip1.SetToolTip(Me.bt여백정보호출, ProtectedStrings.Get(1353294))
            '
            'ck격자선
            '
            Me.ck격자선.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.ck격자선.Checked = True
            Me.ck격자선.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck격자선.Location = New System.Drawing.Point(704, 280)
            Me.ck격자선.Name = ProtectedStrings.Get(1353342)
            Me.ck격자선.Size = New System.Drawing.Size(96, 24)
            Me.ck격자선.TabIndex = 76
            Me.ck격자선.Text = ProtectedStrings.Get(1353356)
            '
            'ck48라인
            '
            Me.ck48라인.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.ck48라인.Location = New System.Drawing.Point(704, 256)
            Me.ck48라인.Name = ProtectedStrings.Get(1353372)
            Me.ck48라인.Size = New System.Drawing.Size(96, 24)
            Me.ck48라인.TabIndex = 77
            Me.ck48라인.Text = ProtectedStrings.Get(1353388)
            '
            'bt기본폰트
            '
            Me.bt기본폰트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt기본폰트.Image = CType(resources.GetObject(ProtectedStrings.Get(1353400)), System.Drawing.Image)
            Me.bt기본폰트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt기본폰트.Location = New System.Drawing.Point(704, 512)
            Me.bt기본폰트.Name = ProtectedStrings.Get(1353428)
            Me.bt기본폰트.RightToLeft = System.Windows.Forms.RightToLeft.No
            Me.bt기본폰트.Size = New System.Drawing.Size(112, 40)
            Me.bt기본폰트.TabIndex = 78
            Me.bt기본폰트.Text = ProtectedStrings.Get(1353444)
            Me.ToolTip1.SetToolTip(Me.bt기본폰트, ProtectedStrings.Get(1353464))
            '
            'up윗여백
            '
            Me.up윗여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.up윗여백.Font = New System.Drawing.Font(ProtectedStrings.Get(1353510), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.up윗여백.Location = New System.Drawing.Point(704, 160)
            Me.up윗여백.Name = ProtectedStrings.Get(1353520)
            Me.up윗여백.Size = New System.Drawing.Size(48, 26)
            Me.up윗여백.TabIndex = 79
            '
            'Label1
            '
            Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(752, 168)
            Me.Label1.Name = ProtectedStrings.Get(1353534)
            Me.Label1.Size = New System.Drawing.Size(41, 12)
            Me.Label1.TabIndex = 80
            Me.Label1.Text = ProtectedStrings.Get(1353550)
            '
            'Label2
            '
            Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(752, 232)
            Me.Label2.Name = ProtectedStrings.Get(1353560)
            Me.Label2.Size = New System.Drawing.Size(57, 12)
            Me.Label2.TabIndex = 82
            Me.Label2.Text = ProtectedStrings.Get(1353576)
            '
            'up하단조정
            '
            Me.up하단조정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.up하단조정.Font = New System.Drawing.Font(ProtectedStrings.Get(1353590), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.up하단조정.Location = New System.Drawing.Point(704, 224)
            Me.up하단조정.Name = ProtectedStrings.Get(1353600)
            Me.up하단조정.Size = New System.Drawing.Size(48, 26)
            Me.up하단조정.TabIndex = 81
            '
            'lb왼쪽여백
            '
            Me.lb왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lb왼쪽여백.AutoSize = True
            Me.lb왼쪽여백.Location = New System.Drawing.Point(752, 200)
            Me.lb왼쪽여백.Name = ProtectedStrings.Get(1353616)
            Me.lb왼쪽여백.Size = New System.Drawing.Size(53, 12)
            Me.lb왼쪽여백.TabIndex = 84
            Me.lb왼쪽여백.Text = ProtectedStrings.Get(1353632)
            '
            'up왼쪽여백
            '
            Me.up왼쪽여백.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.up왼쪽여백.Font = New System.Drawing.Font(ProtectedStrings.Get(1353644), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.up왼쪽여백.Location = New System.Drawing.Point(704, 192)
            Me.up왼쪽여백.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
            Me.up왼쪽여백.Name = ProtectedStrings.Get(1353654)
            Me.up왼쪽여백.Size = New System.Drawing.Size(48, 26)
            Me.up왼쪽여백.TabIndex = 83
            '
            'lb양식종류
            '
            Me.lb양식종류.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.lb양식종류.AutoSize = True
            Me.lb양식종류.Font = New System.Drawing.Font(ProtectedStrings.Get(1353670), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
            Me.lb양식종류.Location = New System.Drawing.Point(704, 128)
            Me.lb양식종류.Name = ProtectedStrings.Get(1353678)
            Me.lb양식종류.Size = New System.Drawing.Size(109, 19)
            Me.lb양식종류.TabIndex = 85
            Me.lb양식종류.Text = ProtectedStrings.Get(1353694)
            '
            'cb프린터모델
            '
            Me.cb프린터모델.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cb프린터모델.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb프린터모델.Location = New System.Drawing.Point(704, 392)
            Me.cb프린터모델.MaxDropDownItems = 30
            Me.cb프린터모델.Name = ProtectedStrings.Get(1353708)
            Me.cb프린터모델.Size = New System.Drawing.Size(112, 20)
            Me.cb프린터모델.TabIndex = 86
            '
            'cb폰트
            '
            Me.cb폰트.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.cb폰트.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cb폰트.ItemHeight = 12
            Me.cb폰트.Location = New System.Drawing.Point(704, 488)
            Me.cb폰트.MaxDropDownItems = 40
            Me.cb폰트.Name = ProtectedStrings.Get(1353726)
            Me.cb폰트.Size = New System.Drawing.Size(112, 20)
            Me.cb폰트.TabIndex = 117
            Me.cb폰트.TabStop = False
            '
            'ck공통폰트사용
            '
            Me.ck공통폰트사용.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.ck공통폰트사용.Checked = True
            Me.ck공통폰트사용.CheckState = System.Windows.Forms.CheckState.Checked
            Me.ck공통폰트사용.Location = New System.Drawing.Point(704, 466)
            Me.ck공통폰트사용.Name = ProtectedStrings.Get(1353738)
            Me.ck공통폰트사용.Size = New System.Drawing.Size(104, 16)
            Me.ck공통폰트사용.TabIndex = 118
            Me.ck공통폰트사용.Text = ProtectedStrings.Get(1353758)
            Me.ToolTip1.SetToolTip(Me.ck공통폰트사용, ProtectedStrings.Get(1353774))
            '
            'bt상세설명
            '
            Me.bt상세설명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bt상세설명.BackColor = System.Drawing.Color.Transparent
            Me.bt상세설명.Image = CType(resources.GetObject(ProtectedStrings.Get(1353838)), System.Drawing.Image)
            Me.bt상세설명.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.bt상세설명.Location = New System.Drawing.Point(704, 608)
            Me.bt상세설명.Name = ProtectedStrings.Get(1353866)
            Me.bt상세설명.Size = New System.Drawing.Size(112, 40)
            Me.bt상세설명.TabIndex = 119
            Me.bt상세설명.TabStop = False
            Me.bt상세설명.Text = ProtectedStrings.Get(1353882)
            Me.bt상세설명.UseVisualStyleBackColor = False
            '
            'ToolTip1
            '
            Me.ToolTip1.AutoPopDelay = 50000
            Me.ToolTip1.InitialDelay = 5
            Me.ToolTip1.ReshowDelay = 100
            '
            'pb확인
            '
            Me.pb확인.Image = CType(resources.GetObject(ProtectedStrings.Get(1353896)), System.Drawing.Image)
            Me.pb확인.Location = New System.Drawing.Point(696, 312)
            Me.pb확인.Name = ProtectedStrings.Get(1353920)
            Me.pb확인.Size = New System.Drawing.Size(128, 56)
            Me.pb확인.TabIndex = 120
            Me.pb확인.TabStop = False
            Me.pb확인.Visible = False
            '
            'frmSPACE
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.BackColor = System.Drawing.SystemColors.Control
            Me.ClientSize = New System.Drawing.Size(824, 654)
            Me.Controls.Add(Me.pb확인)
            Me.Controls.Add(Me.bt상세설명)
            Me.Controls.Add(Me.ck공통폰트사용)
            Me.Controls.Add(Me.lb양식종류)
            Me.Controls.Add(Me.lb왼쪽여백)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.ck격자선)
            Me.Controls.Add(Me.cb폰트)
            Me.Controls.Add(Me.cb프린터모델)
            Me.Controls.Add(Me.up왼쪽여백)
            Me.Controls.Add(Me.up하단조정)
            Me.Controls.Add(Me.up윗여백)
            Me.Controls.Add(Me.bt기본폰트)
            Me.Controls.Add(Me.ck48라인)
            Me.Controls.Add(Me.bt여백정보호출)
            Me.Controls.Add(Me.bt테스트인쇄)
            Me.Controls.Add(Me.bt저장)
            Me.Controls.Add(Me.bt취소)
            Me.Controls.Add(Me.TabControl1)
            Me.Icon = CType(resources.GetObject(ProtectedStrings.Get(1353932)), System.Drawing.Icon)
            Me.MinimumSize = New System.Drawing.Size(832, 600)
            Me.Name = ProtectedStrings.Get(1353956)
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = ProtectedStrings.Get(1353976)
            Me.TabControl1.ResumeLayout(False)
            Me.TabPage1.ResumeLayout(False)
            CType(Me.Fp거래_상호, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp거래_상호_S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp거래_품목48, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp거래_품목48S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp거래_품목, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp거래_품목S, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabPage2.ResumeLayout(False)
            CType(Me.Fp세금_합계금액, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_합계금액S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_책번호, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_책번호S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_상호, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_상호S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_품목, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_품목S, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_작성일, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.Fp세금_작성일S, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabPage3.ResumeLayout(False)
            CType(Me.Fp회계전표, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.FpS회계전표, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TabPage4.ResumeLayout(False)
            CType(Me.up윗여백, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.up하단조정, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.up왼쪽여백, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.pb확인, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()
        End If
    End Sub

End Class
