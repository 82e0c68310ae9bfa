<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartChange
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents bt전체 As System.Windows.Forms.Button
    Friend WithEvents lb대분류코드 As System.Windows.Forms.Label
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lb대분류명 As System.Windows.Forms.Label
    Friend WithEvents bt변환실시 As System.Windows.Forms.Button
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt품목불러오기 As System.Windows.Forms.Button
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
    Friend WithEvents tb대분류검색 As System.Windows.Forms.TextBox
    Friend WithEvents bt대분류검색 As System.Windows.Forms.Button
    Friend WithEvents tmFocus As System.Windows.Forms.Timer
    Friend WithEvents ck제외품목보기 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartChange))
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Me.bt전체 = New System.Windows.Forms.Button
        Me.lb대분류코드 = New System.Windows.Forms.Label
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView
        Me.lb대분류명 = New System.Windows.Forms.Label
        Me.bt변환실시 = New System.Windows.Forms.Button
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt품목불러오기 = New System.Windows.Forms.Button
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.tb대분류검색 = New System.Windows.Forms.TextBox
        Me.bt대분류검색 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.tmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.ck제외품목보기 = New System.Windows.Forms.CheckBox
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bt전체
        '
        Me.bt전체.Location = New System.Drawing.Point(430, 200)
        Me.bt전체.Name = "bt전체"
        Me.bt전체.Size = New System.Drawing.Size(69, 32)
        Me.bt전체.TabIndex = 110
        Me.bt전체.Text = "전   체"
        '
        'lb대분류코드
        '
        Me.lb대분류코드.AutoSize = True
        Me.lb대분류코드.ForeColor = System.Drawing.Color.Blue
        Me.lb대분류코드.Location = New System.Drawing.Point(321, 387)
        Me.lb대분류코드.Name = "lb대분류코드"
        Me.lb대분류코드.Size = New System.Drawing.Size(75, 12)
        Me.lb대분류코드.TabIndex = 105
        Me.lb대분류코드.Text = "대분류코드"
        Me.lb대분류코드.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = "대분류"
        '이 시트에 대한 데이터 모델을 구성합니다.
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 16
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.RowHeader.Columns.Default.Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lb대분류명
        '
        Me.lb대분류명.AutoSize = True
        Me.lb대분류명.ForeColor = System.Drawing.Color.Blue
        Me.lb대분류명.Location = New System.Drawing.Point(321, 407)
        Me.lb대분류명.Name = "lb대분류명"
        Me.lb대분류명.Size = New System.Drawing.Size(63, 12)
        Me.lb대분류명.TabIndex = 106
        Me.lb대분류명.Text = "대분류명"
        Me.lb대분류명.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt변환실시
        '
        Me.bt변환실시.Font = New System.Drawing.Font("돋움체", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.bt변환실시.Image = CType(resources.GetObject("bt변환실시.Image"), System.Drawing.Image)
        Me.bt변환실시.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt변환실시.Location = New System.Drawing.Point(334, 322)
        Me.bt변환실시.Name = "bt변환실시"
        Me.bt변환실시.Size = New System.Drawing.Size(97, 33)
        Me.bt변환실시.TabIndex = 104
        Me.bt변환실시.Text = "변  환"
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt취소.ForeColor = System.Drawing.Color.Black
        Me.bt취소.Location = New System.Drawing.Point(399, 448)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(104, 40)
        Me.bt취소.TabIndex = 103
        Me.bt취소.Text = "종   료"
        '
        'bt품목불러오기
        '
        Me.bt품목불러오기.Location = New System.Drawing.Point(414, 66)
        Me.bt품목불러오기.Name = "bt품목불러오기"
        Me.bt품목불러오기.Size = New System.Drawing.Size(85, 35)
        Me.bt품목불러오기.TabIndex = 100
        Me.bt품목불러오기.Text = "품목불러오기"
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = ""
        Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp대분류.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp대분류.Location = New System.Drawing.Point(0, 0)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(312, 452)
        Me.Fp대분류.TabIndex = 102
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance1
        Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fp
        '
        Me.fp.AccessibleDescription = ""
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(524, 0)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(237, 493)
        Me.fp.TabIndex = 111
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("돋움체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '이 시트에 대한 데이터 모델을 구성합니다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tb대분류검색
        '
        Me.tb대분류검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tb대분류검색.BackColor = System.Drawing.SystemColors.Window
        Me.tb대분류검색.Location = New System.Drawing.Point(8, 460)
        Me.tb대분류검색.Name = "tb대분류검색"
        Me.tb대분류검색.Size = New System.Drawing.Size(178, 21)
        Me.tb대분류검색.TabIndex = 113
        '
        'bt대분류검색
        '
        Me.bt대분류검색.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt대분류검색.BackColor = System.Drawing.Color.Transparent
        Me.bt대분류검색.Image = CType(resources.GetObject("bt대분류검색.Image"), System.Drawing.Image)
        Me.bt대분류검색.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt대분류검색.Location = New System.Drawing.Point(194, 458)
        Me.bt대분류검색.Name = "bt대분류검색"
        Me.bt대분류검색.Size = New System.Drawing.Size(120, 26)
        Me.bt대분류검색.TabIndex = 114
        Me.bt대분류검색.Text = "대분류검색"
        Me.bt대분류검색.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(318, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(199, 365)
        Me.PictureBox1.TabIndex = 115
        Me.PictureBox1.TabStop = False
        '
        'tmFocus
        '
        Me.tmFocus.Enabled = True
        '
        'ck제외품목보기
        '
        Me.ck제외품목보기.AutoSize = True
        Me.ck제외품목보기.Location = New System.Drawing.Point(323, 426)
        Me.ck제외품목보기.Name = "ck제외품목보기"
        Me.ck제외품목보기.Size = New System.Drawing.Size(96, 16)
        Me.ck제외품목보기.TabIndex = 116
        Me.ck제외품목보기.Text = "제외품목보기"
        Me.ck제외품목보기.UseVisualStyleBackColor = True
        '
        'PartChange
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(761, 493)
        Me.Controls.Add(Me.ck제외품목보기)
        Me.Controls.Add(Me.tb대분류검색)
        Me.Controls.Add(Me.bt대분류검색)
        Me.Controls.Add(Me.lb대분류명)
        Me.Controls.Add(Me.bt변환실시)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt품목불러오기)
        Me.Controls.Add(Me.Fp대분류)
        Me.Controls.Add(Me.bt전체)
        Me.Controls.Add(Me.lb대분류코드)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.PictureBox1)
        Me.MinimumSize = New System.Drawing.Size(524, 465)
        Me.Name = "PartChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "품목,대분류 상호변환"
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
