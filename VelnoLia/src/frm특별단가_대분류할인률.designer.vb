<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm특별단가_대분류할인률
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
  Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
  Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
  Friend WithEvents gb거래처 As System.Windows.Forms.GroupBox
  Friend WithEvents bt거래처 As System.Windows.Forms.Button
  Friend WithEvents tb거래처 As System.Windows.Forms.TextBox
  Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
  Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
  Friend WithEvents lb거래처코드 As System.Windows.Forms.Label
  Friend WithEvents bt취소 As System.Windows.Forms.Button
  Friend WithEvents lb대분류코드 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents bt복사거래처 As System.Windows.Forms.Button
  Friend WithEvents tb복사거래처 As System.Windows.Forms.TextBox
  Friend WithEvents lb복사거래처코드 As System.Windows.Forms.Label
  Friend WithEvents bt복사 As System.Windows.Forms.Button
  Friend WithEvents ck제외품목보기 As System.Windows.Forms.CheckBox
  Friend WithEvents rd전체거래처_품목일괄 As System.Windows.Forms.RadioButton
  Friend WithEvents rd개별거래처 As System.Windows.Forms.RadioButton
  Friend WithEvents bt최종매출특별단가변환 As System.Windows.Forms.Button
  Friend WithEvents PBar1 As System.Windows.Forms.ProgressBar
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents bt입고가공급률특별단가 As System.Windows.Forms.Button
  Friend WithEvents lb대분류명 As System.Windows.Forms.Label
  'Windows Form 디자이너에 필요합니다.
  Private components As System.ComponentModel.IContainer

  '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
  '수정하려면 Windows Form 디자이너를 사용하십시오.  
  '코드 편집기를 사용하여 수정하지 마십시오.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
    Me.fp = New FarPoint.Win.Spread.FpSpread
    Me.fpS = New FarPoint.Win.Spread.SheetView
    Me.gb거래처 = New System.Windows.Forms.GroupBox
    Me.bt입고가공급률특별단가 = New System.Windows.Forms.Button
    Me.bt최종매출특별단가변환 = New System.Windows.Forms.Button
    Me.rd전체거래처_품목일괄 = New System.Windows.Forms.RadioButton
    Me.rd개별거래처 = New System.Windows.Forms.RadioButton
    Me.bt거래처 = New System.Windows.Forms.Button
    Me.tb거래처 = New System.Windows.Forms.TextBox
    Me.lb거래처코드 = New System.Windows.Forms.Label
    Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread
    Me.Fps대분류 = New FarPoint.Win.Spread.SheetView
    Me.bt취소 = New System.Windows.Forms.Button
    Me.lb대분류코드 = New System.Windows.Forms.Label
    Me.lb대분류명 = New System.Windows.Forms.Label
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.bt복사거래처 = New System.Windows.Forms.Button
    Me.tb복사거래처 = New System.Windows.Forms.TextBox
    Me.lb복사거래처코드 = New System.Windows.Forms.Label
    Me.bt복사 = New System.Windows.Forms.Button
    Me.ck제외품목보기 = New System.Windows.Forms.CheckBox
    Me.PBar1 = New System.Windows.Forms.ProgressBar
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.gb거래처.SuspendLayout()
    CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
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
    Me.fp.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.fp.Location = New System.Drawing.Point(336, 8)
    Me.fp.Name = "fp"
    Me.fp.SelectionBlockOptions = CType(FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows, FarPoint.Win.Spread.SelectionBlockOptions)
    Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
    Me.fp.Size = New System.Drawing.Size(648, 656)
    Me.fp.TabIndex = 36
    TipAppearance1.BackColor = System.Drawing.SystemColors.Info
    TipAppearance1.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
    Me.fp.TextTipAppearance = TipAppearance1
    Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    '
    'fpS
    '
    Me.fpS.Reset()
    Me.fpS.SheetName = ""
    '데이타 모델의 열/행의 초기 크기를 설정합니다.
    Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.fpS.ColumnCount = 16
    Me.fpS.AutoUpdateNotes = True
    Me.fpS.RowHeader.Columns.Default.Resizable = False
    Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'gb거래처
    '
    Me.gb거래처.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.gb거래처.Controls.Add(Me.bt입고가공급률특별단가)
    Me.gb거래처.Controls.Add(Me.bt최종매출특별단가변환)
    Me.gb거래처.Controls.Add(Me.rd전체거래처_품목일괄)
    Me.gb거래처.Controls.Add(Me.rd개별거래처)
    Me.gb거래처.Controls.Add(Me.bt거래처)
    Me.gb거래처.Controls.Add(Me.tb거래처)
    Me.gb거래처.Controls.Add(Me.lb거래처코드)
    Me.gb거래처.ForeColor = System.Drawing.Color.Black
    Me.gb거래처.Location = New System.Drawing.Point(4, 394)
    Me.gb거래처.Name = "gb거래처"
    Me.gb거래처.Size = New System.Drawing.Size(320, 138)
    Me.gb거래처.TabIndex = 0
    Me.gb거래처.TabStop = False
    Me.gb거래처.Text = ""
    '
    'bt입고가공급률특별단가
    '
    Me.bt입고가공급률특별단가.Location = New System.Drawing.Point(136, 100)
    Me.bt입고가공급률특별단가.Name = "bt입고가공급률특별단가"
    Me.bt입고가공급률특별단가.Size = New System.Drawing.Size(150, 32)
    Me.bt입고가공급률특별단가.TabIndex = 111
    Me.bt입고가공급률특별단가.Text = ""
    '
    'bt최종매출특별단가변환
    '
    Me.bt최종매출특별단가변환.Location = New System.Drawing.Point(153, 57)
    Me.bt최종매출특별단가변환.Name = "bt최종매출특별단가변환"
    Me.bt최종매출특별단가변환.Size = New System.Drawing.Size(133, 32)
    Me.bt최종매출특별단가변환.TabIndex = 110
    Me.bt최종매출특별단가변환.Text = ""
    '
    'rd전체거래처_품목일괄
    '
    Me.rd전체거래처_품목일괄.AutoSize = True
    Me.rd전체거래처_품목일괄.Location = New System.Drawing.Point(10, 65)
    Me.rd전체거래처_품목일괄.Name = "rd전체거래처_품목일괄"
    Me.rd전체거래처_품목일괄.Size = New System.Drawing.Size(137, 16)
    Me.rd전체거래처_품목일괄.TabIndex = 80
    Me.rd전체거래처_품목일괄.Text = ""
    Me.rd전체거래처_품목일괄.UseVisualStyleBackColor = True
    '
    'rd개별거래처
    '
    Me.rd개별거래처.AutoSize = True
    Me.rd개별거래처.Checked = True
    Me.rd개별거래처.Location = New System.Drawing.Point(10, 23)
    Me.rd개별거래처.Name = "rd개별거래처"
    Me.rd개별거래처.Size = New System.Drawing.Size(83, 16)
    Me.rd개별거래처.TabIndex = 79
    Me.rd개별거래처.TabStop = True
    Me.rd개별거래처.Text = ""
    Me.rd개별거래처.UseVisualStyleBackColor = True
    '
    'bt거래처
    '
    Me.bt거래처.Location = New System.Drawing.Point(101, 17)
    Me.bt거래처.Name = "bt거래처"
    Me.bt거래처.Size = New System.Drawing.Size(75, 28)
    Me.bt거래처.TabIndex = 54
    Me.bt거래처.Text = ""
    '
    'tb거래처
    '
    Me.tb거래처.Location = New System.Drawing.Point(182, 22)
    Me.tb거래처.Name = "tb거래처"
    Me.tb거래처.Size = New System.Drawing.Size(86, 21)
    Me.tb거래처.TabIndex = 0
    '
    'lb거래처코드
    '
    Me.lb거래처코드.AutoSize = True
    Me.lb거래처코드.ForeColor = System.Drawing.Color.Blue
    Me.lb거래처코드.Location = New System.Drawing.Point(274, 25)
    Me.lb거래처코드.Name = "lb거래처코드"
    Me.lb거래처코드.Size = New System.Drawing.Size(29, 12)
    Me.lb거래처코드.TabIndex = 78
    Me.lb거래처코드.Text = ""
    '
    'Fp대분류
    '
    Me.Fp대분류.AccessibleDescription = ""
    Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
    Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Fp대분류.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    Me.Fp대분류.Location = New System.Drawing.Point(8, 8)
    Me.Fp대분류.Name = "Fp대분류"
    Me.Fp대분류.SelectionBlockOptions = CType(FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows, FarPoint.Win.Spread.SelectionBlockOptions)
    Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
    Me.Fp대분류.Size = New System.Drawing.Size(320, 350)
    Me.Fp대분류.TabIndex = 74
    TipAppearance2.BackColor = System.Drawing.SystemColors.Info
    TipAppearance2.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
    TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
    Me.Fp대분류.TextTipAppearance = TipAppearance2
    Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
    '
    'Fps대분류
    '
    Me.Fps대분류.Reset()
    Me.Fps대분류.SheetName = ""
    '데이타 모델의 열/행의 초기 크기를 설정합니다.
    Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.Fps대분류.ColumnCount = 16
    Me.Fps대분류.AutoUpdateNotes = True
    Me.Fps대분류.RowHeader.Columns.Default.Resizable = False
    Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    '
    'bt취소
    '
    Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.bt취소.ForeColor = System.Drawing.Color.Black
    Me.bt취소.Location = New System.Drawing.Point(223, 632)
    Me.bt취소.Name = "bt취소"
    Me.bt취소.Size = New System.Drawing.Size(101, 32)
    Me.bt취소.TabIndex = 80
    Me.bt취소.Text = ""
    '
    'lb대분류코드
    '
    Me.lb대분류코드.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lb대분류코드.ForeColor = System.Drawing.Color.Blue
    Me.lb대분류코드.Location = New System.Drawing.Point(12, 368)
    Me.lb대분류코드.Name = "lb대분류코드"
    Me.lb대분류코드.Size = New System.Drawing.Size(75, 12)
    Me.lb대분류코드.TabIndex = 81
    Me.lb대분류코드.Text = ""
    Me.lb대분류코드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lb대분류명
    '
    Me.lb대분류명.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.lb대분류명.ForeColor = System.Drawing.Color.Blue
    Me.lb대분류명.Location = New System.Drawing.Point(68, 368)
    Me.lb대분류명.Name = "lb대분류명"
    Me.lb대분류명.Size = New System.Drawing.Size(63, 12)
    Me.lb대분류명.TabIndex = 82
    Me.lb대분류명.Text = ""
    Me.lb대분류명.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.bt복사거래처)
    Me.GroupBox1.Controls.Add(Me.tb복사거래처)
    Me.GroupBox1.Controls.Add(Me.lb복사거래처코드)
    Me.GroupBox1.ForeColor = System.Drawing.Color.Black
    Me.GroupBox1.Location = New System.Drawing.Point(4, 566)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(320, 54)
    Me.GroupBox1.TabIndex = 79
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = ""
    '
    'bt복사거래처
    '
    Me.bt복사거래처.Location = New System.Drawing.Point(10, 17)
    Me.bt복사거래처.Name = "bt복사거래처"
    Me.bt복사거래처.Size = New System.Drawing.Size(75, 28)
    Me.bt복사거래처.TabIndex = 54
    Me.bt복사거래처.Text = ""
    '
    'tb복사거래처
    '
    Me.tb복사거래처.Location = New System.Drawing.Point(91, 22)
    Me.tb복사거래처.Name = "tb복사거래처"
    Me.tb복사거래처.Size = New System.Drawing.Size(120, 21)
    Me.tb복사거래처.TabIndex = 0
    '
    'lb복사거래처코드
    '
    Me.lb복사거래처코드.AutoSize = True
    Me.lb복사거래처코드.ForeColor = System.Drawing.Color.Blue
    Me.lb복사거래처코드.Location = New System.Drawing.Point(217, 25)
    Me.lb복사거래처코드.Name = "lb복사거래처코드"
    Me.lb복사거래처코드.Size = New System.Drawing.Size(99, 12)
    Me.lb복사거래처코드.TabIndex = 78
    Me.lb복사거래처코드.Text = ""
    '
    'bt복사
    '
    Me.bt복사.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.bt복사.ForeColor = System.Drawing.Color.Black
    Me.bt복사.Location = New System.Drawing.Point(114, 632)
    Me.bt복사.Name = "bt복사"
    Me.bt복사.Size = New System.Drawing.Size(101, 32)
    Me.bt복사.TabIndex = 83
    Me.bt복사.Text = ""
    '
    'ck제외품목보기
    '
    Me.ck제외품목보기.AutoSize = True
    Me.ck제외품목보기.Location = New System.Drawing.Point(14, 641)
    Me.ck제외품목보기.Name = "ck제외품목보기"
    Me.ck제외품목보기.Size = New System.Drawing.Size(96, 16)
    Me.ck제외품목보기.TabIndex = 84
    Me.ck제외품목보기.Text = ""
    Me.ck제외품목보기.UseVisualStyleBackColor = True
    '
    'PBar1
    '
    Me.PBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.PBar1.Location = New System.Drawing.Point(14, 538)
    Me.PBar1.Name = "PBar1"
    Me.PBar1.Size = New System.Drawing.Size(293, 14)
    Me.PBar1.TabIndex = 126
    '
    'Timer1
    '
    Me.Timer1.Interval = 300
    '
    'frm특별단가_대분류할인률
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(992, 673)
    Me.Controls.Add(Me.PBar1)
    Me.Controls.Add(Me.ck제외품목보기)
    Me.Controls.Add(Me.lb대분류명)
    Me.Controls.Add(Me.bt복사)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.lb대분류코드)
    Me.Controls.Add(Me.bt취소)
    Me.Controls.Add(Me.gb거래처)
    Me.Controls.Add(Me.fp)
    Me.Controls.Add(Me.Fp대분류)
    Me.ForeColor = System.Drawing.Color.Black
    Me.Name = "frm특별단가_대분류할인률"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = ""
    CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
    Me.gb거래처.ResumeLayout(False)
    Me.gb거래처.PerformLayout()
    CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
