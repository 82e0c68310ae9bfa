Partial Class frmPRINT
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Dim TextTipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPRINT))
      Dim TextTipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
      Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder23 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder24 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder25 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder26 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder27 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder28 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder19 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextTipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
      Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder30 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder9 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder10 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder11 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder12 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder13 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder14 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder15 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder16 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder17 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder18 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder20 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder21 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder22 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder31 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder32 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder29 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder33 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      Dim ComplexBorder34 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)))
      Dim ComplexBorder35 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
      Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
      fp = New FarPoint.Win.Spread.FpSpread
      ct팝업 = New System.Windows.Forms.ContextMenuStrip(components)
      ctm셀복사 = New System.Windows.Forms.ToolStripMenuItem
      fpS = New FarPoint.Win.Spread.SheetView
      btPDF = New System.Windows.Forms.Button
      bt미리보기 = New System.Windows.Forms.Button
      bt즉시인쇄 = New System.Windows.Forms.Button
      bt액셀출력 = New System.Windows.Forms.Button
      PrtDlg = New System.Windows.Forms.PrintDialog
      PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
      PageDlg = New System.Windows.Forms.PageSetupDialog
      FontDlg = New System.Windows.Forms.FontDialog
      bt인쇄환경 = New System.Windows.Forms.Button
      ct환경 = New System.Windows.Forms.ContextMenu
      ctm폰트 = New System.Windows.Forms.MenuItem
      ctm그리드 = New System.Windows.Forms.MenuItem
      ctm결재 = New System.Windows.Forms.MenuItem
      MenuItem2 = New System.Windows.Forms.MenuItem
      MenuItem1 = New System.Windows.Forms.MenuItem
      ctm아주작게 = New System.Windows.Forms.MenuItem
      ctm작게 = New System.Windows.Forms.MenuItem
      ctm화면과같게 = New System.Windows.Forms.MenuItem
      ctm크게 = New System.Windows.Forms.MenuItem
      ctm가로인쇄 = New System.Windows.Forms.MenuItem
      ctm가운데정렬인쇄 = New System.Windows.Forms.MenuItem
      ctm자동항목조정 = New System.Windows.Forms.MenuItem
      ctm폭동기 = New System.Windows.Forms.MenuItem
      ctm셀내용길때두줄표현 = New System.Windows.Forms.MenuItem
      ctm셀높이자동조정 = New System.Windows.Forms.MenuItem
      ctm디폴트 = New System.Windows.Forms.MenuItem
      MenuItem3 = New System.Windows.Forms.MenuItem
      ctm행번호 = New System.Windows.Forms.MenuItem
      ctm격줄 = New System.Windows.Forms.MenuItem
      ctm컬러 = New System.Windows.Forms.MenuItem
      ctm엑셀포맷 = New System.Windows.Forms.MenuItem
      ctm표준포맷 = New System.Windows.Forms.MenuItem
      ctm표준포맷2_xml엑셀 = New System.Windows.Forms.MenuItem
      ctm수치포맷 = New System.Windows.Forms.MenuItem
      ctmCSV포맷 = New System.Windows.Forms.MenuItem
      ctm엑셀원본포맷 = New System.Windows.Forms.MenuItem
      ctm엑셀원본포맷헤더 = New System.Windows.Forms.MenuItem
      ctm강제선긋기 = New System.Windows.Forms.MenuItem
      ctm표준포맷눈금선인쇄 = New System.Windows.Forms.MenuItem
      MenuItem4 = New System.Windows.Forms.MenuItem
      ctm클립보드 = New System.Windows.Forms.MenuItem
      ctm팩스요금 = New System.Windows.Forms.MenuItem
      ctm최근이메일발송내역조회 = New System.Windows.Forms.MenuItem
      ctm이메일 = New System.Windows.Forms.MenuItem
      ctm인쇄환경 = New System.Windows.Forms.MenuItem
      MenuItem5 = New System.Windows.Forms.MenuItem
      bt여백 = New System.Windows.Forms.Button
      u고정컬럼 = New System.Windows.Forms.NumericUpDown
      Label4 = New System.Windows.Forms.Label
      bt검색 = New System.Windows.Forms.Button
      tb검색 = New System.Windows.Forms.TextBox
      Fp결재 = New FarPoint.Win.Spread.FpSpread
      Fps결재 = New FarPoint.Win.Spread.SheetView
      Fp공급자 = New FarPoint.Win.Spread.FpSpread
      FpS공급자 = New FarPoint.Win.Spread.SheetView
      bt차트 = New System.Windows.Forms.Button
      lb폭초과 = New System.Windows.Forms.Label
      SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
      bt팩스 = New System.Windows.Forms.Button
      ToolTip1 = New System.Windows.Forms.ToolTip(components)
      bt검색법도움말 = New System.Windows.Forms.Button
      bt메일 = New System.Windows.Forms.Button
      bt휴대폰문자송신 = New System.Windows.Forms.Button
      bt종료 = New System.Windows.Forms.Button
      CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.ct팝업.SuspendLayout()
      CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.u고정컬럼, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Fp결재, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Fps결재, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Fp공급자, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.FpS공급자, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'fp
      '
      Me.fp.AccessibleDescription = ""
      Me.fp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
      Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
      Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.fp.ContextMenuStrip = Me.ct팝업
      Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      Me.fp.Location = New System.Drawing.Point(0, 32)
      Me.fp.Name = ""
      Me.fp.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
      Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
      Me.fp.Size = New System.Drawing.Size(1014, 291)
      Me.fp.TabIndex = 0
      TextTipAppearance2.BackColor = System.Drawing.SystemColors.Info
      TextTipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      TextTipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
      Me.fp.TextTipAppearance = TextTipAppearance2
      Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      '
      'ct팝업
      '
      Me.ct팝업.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctm셀복사})
      Me.ct팝업.Name = ""
      Me.ct팝업.Size = New System.Drawing.Size(111, 26)
      '
      'ctm셀복사
      '
      Me.ctm셀복사.Name = ""
      Me.ctm셀복사.Size = New System.Drawing.Size(110, 22)
      Me.ctm셀복사.Text = ""
      '
      'fpS
      '
      Me.fpS.Reset()
      Me.fpS.SheetName = ""
      Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
      Me.fpS.ColumnCount = 16
      Me.fpS.AutoUpdateNotes = True
      Me.fpS.RowHeader.Columns.Default.Resizable = False
      Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
      '
      'btPDF
      '
      Me.btPDF.BackColor = System.Drawing.Color.Transparent
      Me.btPDF.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.btPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.btPDF.Location = New System.Drawing.Point(330, 0)
      Me.btPDF.Name = ""
      Me.btPDF.Size = New System.Drawing.Size(56, 32)
      Me.btPDF.TabIndex = 41
      Me.btPDF.Text = ""
      Me.btPDF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.btPDF.UseVisualStyleBackColor = False
      '
      'bt미리보기
      '
      Me.bt미리보기.BackColor = System.Drawing.Color.Transparent
      Me.bt미리보기.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt미리보기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt미리보기.Location = New System.Drawing.Point(55, 0)
      Me.bt미리보기.Name = ""
      Me.bt미리보기.Size = New System.Drawing.Size(56, 32)
      Me.bt미리보기.TabIndex = 39
      Me.bt미리보기.TabStop = False
      Me.bt미리보기.Text = ""
      Me.bt미리보기.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt미리보기, "")
      Me.bt미리보기.UseVisualStyleBackColor = False
      '
      'bt즉시인쇄
      '
      Me.bt즉시인쇄.BackColor = System.Drawing.Color.Transparent
      Me.bt즉시인쇄.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt즉시인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt즉시인쇄.Location = New System.Drawing.Point(0, 0)
      Me.bt즉시인쇄.Name = ""
      Me.bt즉시인쇄.Size = New System.Drawing.Size(56, 32)
      Me.bt즉시인쇄.TabIndex = 47
      Me.bt즉시인쇄.TabStop = False
      Me.bt즉시인쇄.Text = ""
      Me.bt즉시인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt즉시인쇄, "")
      Me.bt즉시인쇄.UseVisualStyleBackColor = False
      '
      'bt액셀출력
      '
      Me.bt액셀출력.BackColor = System.Drawing.Color.Transparent
      Me.bt액셀출력.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt액셀출력.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt액셀출력.Location = New System.Drawing.Point(110, 0)
      Me.bt액셀출력.Name = ""
      Me.bt액셀출력.Size = New System.Drawing.Size(56, 32)
      Me.bt액셀출력.TabIndex = 48
      Me.bt액셀출력.Text = ""
      Me.bt액셀출력.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt액셀출력, "")
      Me.bt액셀출력.UseVisualStyleBackColor = False
      '
      'PrintPreviewDialog1
      '
      Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
      Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
      Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
      Me.PrintPreviewDialog1.Enabled = True
      Me.PrintPreviewDialog1.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
      Me.PrintPreviewDialog1.Name = ""
      Me.PrintPreviewDialog1.Visible = False
      '
      'bt인쇄환경
      '
      Me.bt인쇄환경.BackColor = System.Drawing.Color.Transparent
      Me.bt인쇄환경.ContextMenu = Me.ct환경
      Me.bt인쇄환경.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt인쇄환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt인쇄환경.Location = New System.Drawing.Point(446, 0)
      Me.bt인쇄환경.Name = ""
      Me.bt인쇄환경.Size = New System.Drawing.Size(56, 32)
      Me.bt인쇄환경.TabIndex = 49
      Me.bt인쇄환경.Text = ""
      Me.bt인쇄환경.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.bt인쇄환경.UseVisualStyleBackColor = False
      '
      'ct환경
      '
      Me.ct환경.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm폰트, Me.ctm그리드, Me.ctm결재, Me.MenuItem2, Me.MenuItem1, Me.ctm가로인쇄, Me.ctm가운데정렬인쇄, Me.ctm자동항목조정, Me.ctm폭동기, Me.ctm셀내용길때두줄표현, Me.ctm셀높이자동조정, Me.ctm디폴트, Me.MenuItem3, Me.ctm행번호, Me.ctm격줄, Me.ctm컬러, Me.ctm엑셀포맷, Me.ctm강제선긋기, Me.ctm표준포맷눈금선인쇄, Me.MenuItem4, Me.ctm클립보드, Me.ctm팩스요금, Me.ctm최근이메일발송내역조회, Me.ctm이메일, Me.ctm인쇄환경, Me.MenuItem5})
      '
      'ctm폰트
      '
      Me.ctm폰트.Index = 0
      Me.ctm폰트.Text = ""
      '
      'ctm그리드
      '
      Me.ctm그리드.Index = 1
      Me.ctm그리드.Text = ""
      '
      'ctm결재
      '
      Me.ctm결재.Index = 2
      Me.ctm결재.Text = ""
      '
      'MenuItem2
      '
      Me.MenuItem2.Index = 3
      Me.MenuItem2.Text = ""
      '
      'MenuItem1
      '
      Me.MenuItem1.Index = 4
      Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm아주작게, Me.ctm작게, Me.ctm화면과같게, Me.ctm크게})
      Me.MenuItem1.Text = ""
      '
      'ctm아주작게
      '
      Me.ctm아주작게.Index = 0
      Me.ctm아주작게.Text = ""
      '
      'ctm작게
      '
      Me.ctm작게.Index = 1
      Me.ctm작게.Text = ""
      '
      'ctm화면과같게
      '
      Me.ctm화면과같게.Index = 2
      Me.ctm화면과같게.Text = ""
      '
      'ctm크게
      '
      Me.ctm크게.Index = 3
      Me.ctm크게.Text = ""
      '
      'ctm가로인쇄
      '
      Me.ctm가로인쇄.Index = 5
      Me.ctm가로인쇄.Text = ""
      '
      'ctm가운데정렬인쇄
      '
      Me.ctm가운데정렬인쇄.Index = 6
      Me.ctm가운데정렬인쇄.Text = ""
      '
      'ctm자동항목조정
      '
      Me.ctm자동항목조정.Index = 7
      Me.ctm자동항목조정.Text = ""
      '
      'ctm폭동기
      '
      Me.ctm폭동기.Index = 8
      Me.ctm폭동기.Text = ""
      '
      'ctm셀내용길때두줄표현
      '
      Me.ctm셀내용길때두줄표현.Index = 9
      Me.ctm셀내용길때두줄표현.Text = ""
      '
      'ctm셀높이자동조정
      '
      Me.ctm셀높이자동조정.Index = 10
      Me.ctm셀높이자동조정.Text = ""
      '
      'ctm디폴트
      '
      Me.ctm디폴트.Index = 11
      Me.ctm디폴트.Text = ""
      '
      'MenuItem3
      '
      Me.MenuItem3.Index = 12
      Me.MenuItem3.Text = ""
      '
      'ctm행번호
      '
      Me.ctm행번호.Index = 13
      Me.ctm행번호.Text = ""
      '
      'ctm격줄
      '
      Me.ctm격줄.Index = 14
      Me.ctm격줄.Text = ""
      '
      'ctm컬러
      '
      Me.ctm컬러.Index = 15
      Me.ctm컬러.Text = ""
      '
      'ctm엑셀포맷
      '
      Me.ctm엑셀포맷.Index = 16
      Me.ctm엑셀포맷.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctm표준포맷, Me.ctm표준포맷2_xml엑셀, Me.ctm수치포맷, Me.ctmCSV포맷, Me.ctm엑셀원본포맷, Me.ctm엑셀원본포맷헤더})
      Me.ctm엑셀포맷.Text = ""
      '
      'ctm표준포맷
      '
      Me.ctm표준포맷.Index = 0
      Me.ctm표준포맷.Text = ""
      '
      'ctm표준포맷2_xml엑셀
      '
      Me.ctm표준포맷2_xml엑셀.Index = 1
      Me.ctm표준포맷2_xml엑셀.Text = ""
      '
      'ctm수치포맷
      '
      Me.ctm수치포맷.Index = 2
      Me.ctm수치포맷.Text = ""
      '
      'ctmCSV포맷
      '
      Me.ctmCSV포맷.Index = 3
      Me.ctmCSV포맷.Text = ""
      '
      'ctm엑셀원본포맷
      '
      Me.ctm엑셀원본포맷.Index = 4
      Me.ctm엑셀원본포맷.Text = ""
      '
      'ctm엑셀원본포맷헤더
      '
      Me.ctm엑셀원본포맷헤더.Index = 5
      Me.ctm엑셀원본포맷헤더.Text = ""
      '
      'ctm강제선긋기
      '
      Me.ctm강제선긋기.Index = 17
      Me.ctm강제선긋기.Text = ""
      '
      'ctm표준포맷눈금선인쇄
      '
      Me.ctm표준포맷눈금선인쇄.Index = 18
      Me.ctm표준포맷눈금선인쇄.Text = ""
      '
      'MenuItem4
      '
      Me.MenuItem4.Index = 19
      Me.MenuItem4.Text = ""
      '
      'ctm클립보드
      '
      Me.ctm클립보드.Index = 20
      Me.ctm클립보드.Text = ""
      '
      'ctm팩스요금
      '
      Me.ctm팩스요금.Index = 21
      Me.ctm팩스요금.Text = ""
      '
      'ctm최근이메일발송내역조회
      '
      Me.ctm최근이메일발송내역조회.Index = 22
      Me.ctm최근이메일발송내역조회.Text = ""
      '
      'ctm이메일
      '
      Me.ctm이메일.Index = 23
      Me.ctm이메일.Text = ""
      '
      'ctm인쇄환경
      '
      Me.ctm인쇄환경.Index = 24
      Me.ctm인쇄환경.Text = ""
      '
      'MenuItem5
      '
      Me.MenuItem5.Index = 25
      Me.MenuItem5.Text = ""
      '
      'bt여백
      '
      Me.bt여백.BackColor = System.Drawing.Color.Transparent
      Me.bt여백.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt여백.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt여백.Location = New System.Drawing.Point(501, 0)
      Me.bt여백.Name = ""
      Me.bt여백.Size = New System.Drawing.Size(56, 32)
      Me.bt여백.TabIndex = 58
      Me.bt여백.Text = ""
      Me.bt여백.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.bt여백.UseVisualStyleBackColor = False
      '
      'u고정컬럼
      '
      Me.u고정컬럼.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.u고정컬럼.BackColor = System.Drawing.Color.Khaki
      Me.u고정컬럼.Location = New System.Drawing.Point(827, 10)
      Me.u고정컬럼.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
      Me.u고정컬럼.Name = ""
      Me.u고정컬럼.Size = New System.Drawing.Size(32, 21)
      Me.u고정컬럼.TabIndex = 85
      Me.u고정컬럼.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label4
      '
      Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.Label4.AutoSize = True
      Me.Label4.Location = New System.Drawing.Point(784, 13)
      Me.Label4.Name = ""
      Me.Label4.Size = New System.Drawing.Size(41, 12)
      Me.Label4.TabIndex = 86
      Me.Label4.Text = ""
      Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'bt검색
      '
      Me.bt검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.bt검색.BackColor = System.Drawing.Color.Transparent
      Me.bt검색.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt검색.Location = New System.Drawing.Point(935, 0)
      Me.bt검색.Name = ""
      Me.bt검색.Size = New System.Drawing.Size(56, 32)
      Me.bt검색.TabIndex = 87
      Me.bt검색.Text = ""
      Me.bt검색.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.bt검색.UseVisualStyleBackColor = False
      '
      'tb검색
      '
      Me.tb검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tb검색.BackColor = System.Drawing.Color.Khaki
      Me.tb검색.Location = New System.Drawing.Point(860, 10)
      Me.tb검색.Name = ""
      Me.tb검색.Size = New System.Drawing.Size(75, 21)
      Me.tb검색.TabIndex = 1
      '
      'Fp결재
      '
      Me.Fp결재.AccessibleDescription = ""
      Me.Fp결재.BackColor = System.Drawing.Color.AntiqueWhite
      Me.Fp결재.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Fp결재.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.Fp결재.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      Me.Fp결재.Location = New System.Drawing.Point(713, 0)
      Me.Fp결재.Name = ""
      Me.Fp결재.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
      Me.Fp결재.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps결재})
      Me.Fp결재.Size = New System.Drawing.Size(28, 19)
      Me.Fp결재.TabIndex = 96
      TextTipAppearance1.BackColor = System.Drawing.SystemColors.Info
      TextTipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      TextTipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
      Me.Fp결재.TextTipAppearance = TextTipAppearance1
      Me.Fp결재.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      '
      'Fps결재
      '
      Me.Fps결재.Reset()
      Me.Fps결재.SheetName = ""
      Me.Fps결재.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
      Me.Fps결재.ColumnCount = 5
      Me.Fps결재.RowCount = 2
      Me.Fps결재.AutoUpdateNotes = True
      Me.Fps결재.Cells.Get(0, 0).Border = ComplexBorder1
      Me.Fps결재.Cells.Get(0, 1).Border = ComplexBorder2
      Me.Fps결재.Cells.Get(0, 2).Border = ComplexBorder23
      Me.Fps결재.Cells.Get(0, 3).Border = ComplexBorder24
      Me.Fps결재.Cells.Get(0, 4).Border = ComplexBorder25
      Me.Fps결재.Cells.Get(1, 0).Border = ComplexBorder26
      Me.Fps결재.Cells.Get(1, 1).Border = ComplexBorder27
      Me.Fps결재.Cells.Get(1, 2).Border = ComplexBorder28
      Me.Fps결재.Cells.Get(1, 3).Border = ComplexBorder3
      Me.Fps결재.Cells.Get(1, 4).Border = ComplexBorder19
      Me.Fps결재.ColumnHeader.Cells.Get(0, 0).Locked = False
      Me.Fps결재.ColumnHeader.Cells.Get(0, 0).Value = ""
      Me.Fps결재.ColumnHeader.Cells.Get(0, 4).Value = ""
      Me.Fps결재.Columns.Get(0).Label = ""
      Me.Fps결재.Columns.Get(0).Width = 69.0!
      Me.Fps결재.Columns.Get(1).Width = 69.0!
      Me.Fps결재.Columns.Get(2).Width = 69.0!
      Me.Fps결재.Columns.Get(3).Width = 69.0!
      Me.Fps결재.Columns.Get(4).Label = ""
      Me.Fps결재.Columns.Get(4).Width = 69.0!
      Me.Fps결재.RowHeader.Columns.Default.Resizable = False
      Me.Fps결재.Rows.Get(1).Height = 80.0!
      Me.Fps결재.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
      '
      'Fp공급자
      '
      Me.Fp공급자.AccessibleDescription = ""
      Me.Fp공급자.BackColor = System.Drawing.Color.AntiqueWhite
      Me.Fp공급자.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Fp공급자.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.Fp공급자.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      Me.Fp공급자.Location = New System.Drawing.Point(713, 16)
      Me.Fp공급자.Name = ""
      Me.Fp공급자.SelectionBlockOptions = CType(3, FarPoint.Win.Spread.SelectionBlockOptions)
      Me.Fp공급자.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpS공급자})
      Me.Fp공급자.Size = New System.Drawing.Size(28, 19)
      Me.Fp공급자.TabIndex = 97
      TextTipAppearance3.BackColor = System.Drawing.SystemColors.Info
      TextTipAppearance3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      TextTipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
      Me.Fp공급자.TextTipAppearance = TextTipAppearance3
      Me.Fp공급자.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
      '
      'FpS공급자
      '
      Me.FpS공급자.Reset()
      Me.FpS공급자.SheetName = ""
      Me.FpS공급자.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
      Me.FpS공급자.ColumnCount = 5
      Me.FpS공급자.RowCount = 5
      Me.FpS공급자.AutoUpdateNotes = True
      Me.FpS공급자.Cells.Get(0, 0).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(0, 0).Border = ComplexBorder4
      Me.FpS공급자.Cells.Get(0, 0).Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 0).RowSpan = 5
      Me.FpS공급자.Cells.Get(0, 0).Value = ""
      Me.FpS공급자.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 1).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(0, 1).Border = ComplexBorder5
      Me.FpS공급자.Cells.Get(0, 1).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 1).Value = ""
      Me.FpS공급자.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 2).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(0, 2).Border = ComplexBorder30
      Me.FpS공급자.Cells.Get(0, 2).CellType = TextCellType1
      Me.FpS공급자.Cells.Get(0, 2).ColumnSpan = 3
      Me.FpS공급자.Cells.Get(0, 2).Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(0, 3).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(0, 3).Border = ComplexBorder6
      Me.FpS공급자.Cells.Get(0, 4).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(0, 4).Border = ComplexBorder7
      Me.FpS공급자.Cells.Get(1, 0).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(1, 0).Border = ComplexBorder8
      Me.FpS공급자.Cells.Get(1, 0).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(1, 1).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(1, 1).Border = ComplexBorder9
      Me.FpS공급자.Cells.Get(1, 1).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 1).Value = ""
      Me.FpS공급자.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 2).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(1, 2).Border = ComplexBorder10
      TextCellType2.Multiline = True
      TextCellType2.WordWrap = True
      Me.FpS공급자.Cells.Get(1, 2).CellType = TextCellType2
      Me.FpS공급자.Cells.Get(1, 2).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 3).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(1, 3).Border = ComplexBorder11
      Me.FpS공급자.Cells.Get(1, 3).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 3).Value = ""
      Me.FpS공급자.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 4).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(1, 4).Border = ComplexBorder12
      TextCellType6.Multiline = True
      TextCellType6.WordWrap = True
      Me.FpS공급자.Cells.Get(1, 4).CellType = TextCellType6
      Me.FpS공급자.Cells.Get(1, 4).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(2, 0).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(2, 0).Border = ComplexBorder13
      Me.FpS공급자.Cells.Get(2, 0).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(2, 1).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(2, 1).Border = ComplexBorder14
      Me.FpS공급자.Cells.Get(2, 1).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(2, 1).Value = ""
      Me.FpS공급자.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(2, 2).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(2, 2).Border = ComplexBorder15
      TextCellType3.Multiline = True
      TextCellType3.WordWrap = True
      Me.FpS공급자.Cells.Get(2, 2).CellType = TextCellType3
      Me.FpS공급자.Cells.Get(2, 2).ColumnSpan = 3
      Me.FpS공급자.Cells.Get(2, 2).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(2, 3).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(2, 3).Border = ComplexBorder16
      Me.FpS공급자.Cells.Get(2, 4).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(2, 4).Border = ComplexBorder17
      Me.FpS공급자.Cells.Get(2, 4).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 0).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(3, 0).Border = ComplexBorder18
      Me.FpS공급자.Cells.Get(3, 0).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 1).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(3, 1).Border = ComplexBorder20
      Me.FpS공급자.Cells.Get(3, 1).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 1).Value = ""
      Me.FpS공급자.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 2).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(3, 2).Border = ComplexBorder21
      TextCellType4.Multiline = True
      TextCellType4.WordWrap = True
      Me.FpS공급자.Cells.Get(3, 2).CellType = TextCellType4
      Me.FpS공급자.Cells.Get(3, 2).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 3).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(3, 3).Border = ComplexBorder22
      Me.FpS공급자.Cells.Get(3, 3).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 3).Value = ""
      Me.FpS공급자.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 4).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(3, 4).Border = ComplexBorder31
      TextCellType5.Multiline = True
      TextCellType5.WordWrap = True
      Me.FpS공급자.Cells.Get(3, 4).CellType = TextCellType5
      Me.FpS공급자.Cells.Get(3, 4).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(3, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 0).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(4, 0).Border = ComplexBorder32
      Me.FpS공급자.Cells.Get(4, 0).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(4, 1).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(4, 1).Border = ComplexBorder29
      Me.FpS공급자.Cells.Get(4, 1).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 1).Value = ""
      Me.FpS공급자.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 2).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(4, 2).Border = ComplexBorder33
      TextCellType7.Multiline = True
      TextCellType7.WordWrap = True
      Me.FpS공급자.Cells.Get(4, 2).CellType = TextCellType7
      Me.FpS공급자.Cells.Get(4, 2).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 3).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(4, 3).Border = ComplexBorder34
      Me.FpS공급자.Cells.Get(4, 3).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 3).Value = ""
      Me.FpS공급자.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 4).BackColor = System.Drawing.Color.Transparent
      Me.FpS공급자.Cells.Get(4, 4).Border = ComplexBorder35
      TextCellType8.Multiline = True
      TextCellType8.WordWrap = True
      Me.FpS공급자.Cells.Get(4, 4).CellType = TextCellType8
      Me.FpS공급자.Cells.Get(4, 4).Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.FpS공급자.Cells.Get(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
      Me.FpS공급자.Cells.Get(4, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
      Me.FpS공급자.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
      Me.FpS공급자.ColumnHeader.Cells.Get(0, 0).Locked = False
      Me.FpS공급자.Columns.Get(0).Width = 23.0!
      Me.FpS공급자.Columns.Get(1).Width = 66.0!
      Me.FpS공급자.Columns.Get(2).Width = 139.0!
      Me.FpS공급자.Columns.Get(3).Width = 40.0!
      Me.FpS공급자.Columns.Get(4).Width = 139.0!
      Me.FpS공급자.PrintInfo.ShowGrid = False
      Me.FpS공급자.RowHeader.Columns.Default.Resizable = False
      Me.FpS공급자.Rows.Get(0).Height = 35.0!
      Me.FpS공급자.Rows.Get(1).Height = 35.0!
      Me.FpS공급자.Rows.Get(2).Height = 35.0!
      Me.FpS공급자.Rows.Get(3).Height = 35.0!
      Me.FpS공급자.Rows.Get(4).Height = 35.0!
      Me.FpS공급자.StartingColumnNumber = 0
      Me.FpS공급자.StartingRowNumber = 0
      Me.FpS공급자.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
      '
      'bt차트
      '
      Me.bt차트.BackColor = System.Drawing.Color.Transparent
      Me.bt차트.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt차트.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt차트.Location = New System.Drawing.Point(385, 0)
      Me.bt차트.Name = ""
      Me.bt차트.Size = New System.Drawing.Size(62, 32)
      Me.bt차트.TabIndex = 98
      Me.bt차트.Text = ""
      Me.bt차트.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt차트, "")
      Me.bt차트.UseVisualStyleBackColor = False
      '
      'lb폭초과
      '
      Me.lb폭초과.BackColor = System.Drawing.Color.Red
      Me.lb폭초과.ForeColor = System.Drawing.Color.White
      Me.lb폭초과.Location = New System.Drawing.Point(614, 0)
      Me.lb폭초과.Name = ""
      Me.lb폭초과.Size = New System.Drawing.Size(128, 32)
      Me.lb폭초과.TabIndex = 99
      Me.lb폭초과.Text = ""
      Me.lb폭초과.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'bt팩스
      '
      Me.bt팩스.BackColor = System.Drawing.Color.Transparent
      Me.bt팩스.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt팩스.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt팩스.Location = New System.Drawing.Point(165, 0)
      Me.bt팩스.Name = ""
      Me.bt팩스.Size = New System.Drawing.Size(56, 32)
      Me.bt팩스.TabIndex = 100
      Me.bt팩스.Text = ""
      Me.bt팩스.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt팩스, "")
      Me.bt팩스.UseVisualStyleBackColor = False
      '
      'ToolTip1
      '
      Me.ToolTip1.AutoPopDelay = 5000
      Me.ToolTip1.InitialDelay = 5
      Me.ToolTip1.ReshowDelay = 100
      '
      'bt검색법도움말
      '
      Me.bt검색법도움말.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.bt검색법도움말.BackColor = System.Drawing.Color.Transparent
      Me.bt검색법도움말.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt검색법도움말.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt검색법도움말.Location = New System.Drawing.Point(990, 0)
      Me.bt검색법도움말.Name = ""
      Me.bt검색법도움말.Size = New System.Drawing.Size(24, 32)
      Me.bt검색법도움말.TabIndex = 162
      Me.bt검색법도움말.TabStop = False
      Me.bt검색법도움말.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt검색법도움말, "")
      Me.bt검색법도움말.UseVisualStyleBackColor = False
      '
      'bt메일
      '
      Me.bt메일.BackColor = System.Drawing.Color.Transparent
      Me.bt메일.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt메일.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt메일.Location = New System.Drawing.Point(220, 0)
      Me.bt메일.Name = ""
      Me.bt메일.Size = New System.Drawing.Size(56, 32)
      Me.bt메일.TabIndex = 163
      Me.bt메일.Text = ""
      Me.bt메일.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt메일, "")
      Me.bt메일.UseVisualStyleBackColor = False
      '
      'bt휴대폰문자송신
      '
      Me.bt휴대폰문자송신.BackColor = System.Drawing.Color.Transparent
      Me.bt휴대폰문자송신.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
      Me.bt휴대폰문자송신.ForeColor = System.Drawing.Color.Black
      Me.bt휴대폰문자송신.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt휴대폰문자송신.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt휴대폰문자송신.Location = New System.Drawing.Point(275, 0)
      Me.bt휴대폰문자송신.Name = ""
      Me.bt휴대폰문자송신.Size = New System.Drawing.Size(56, 32)
      Me.bt휴대폰문자송신.TabIndex = 192
      Me.bt휴대폰문자송신.Text = ""
      Me.bt휴대폰문자송신.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.ToolTip1.SetToolTip(Me.bt휴대폰문자송신, "")
      Me.bt휴대폰문자송신.UseVisualStyleBackColor = False
      '
      'bt종료
      '
      Me.bt종료.BackColor = System.Drawing.Color.Transparent
      Me.bt종료.ContextMenu = Me.ct환경
      Me.bt종료.Image = CType(resources.GetObject(""), System.Drawing.Image)
      Me.bt종료.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.bt종료.Location = New System.Drawing.Point(556, 0)
      Me.bt종료.Name = ""
      Me.bt종료.Size = New System.Drawing.Size(56, 32)
      Me.bt종료.TabIndex = 164
      Me.bt종료.Text = ""
      Me.bt종료.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      Me.bt종료.UseVisualStyleBackColor = False
      '
      'frmPRINT
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
      Me.BackColor = System.Drawing.Color.Khaki
      Me.ClientSize = New System.Drawing.Size(1014, 326)
      Me.Controls.Add(Me.bt휴대폰문자송신)
      Me.Controls.Add(Me.bt메일)
      Me.Controls.Add(Me.bt팩스)
      Me.Controls.Add(Me.bt검색법도움말)
      Me.Controls.Add(Me.bt종료)
      Me.Controls.Add(Me.bt차트)
      Me.Controls.Add(Me.bt검색)
      Me.Controls.Add(Me.bt액셀출력)
      Me.Controls.Add(Me.bt인쇄환경)
      Me.Controls.Add(Me.bt여백)
      Me.Controls.Add(Me.bt즉시인쇄)
      Me.Controls.Add(Me.bt미리보기)
      Me.Controls.Add(Me.btPDF)
      Me.Controls.Add(Me.Fp결재)
      Me.Controls.Add(Me.fp)
      Me.Controls.Add(Me.Fp공급자)
      Me.Controls.Add(Me.lb폭초과)
      Me.Controls.Add(Me.tb검색)
      Me.Controls.Add(Me.u고정컬럼)
      Me.Controls.Add(Me.Label4)
      Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
      Me.MinimumSize = New System.Drawing.Size(652, 250)
      Me.Name = ""
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = ""
      CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ct팝업.ResumeLayout(False)
      CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.u고정컬럼, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Fp결재, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Fps결재, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Fp공급자, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.FpS공급자, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()
   End Sub

#End Region

End Class
