<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XORDER_RESIST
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

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lb활성 As System.Windows.Forms.Label
    Friend WithEvents bt등록 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt삭제 As System.Windows.Forms.Button
    Friend WithEvents btSearch As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt수정 As System.Windows.Forms.Button
    Friend WithEvents bt인쇄 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bt출력대분류 As System.Windows.Forms.Button
    Friend WithEvents bt주문화면바로가기 As System.Windows.Forms.Button
    Friend WithEvents bt클라우드이미지 As System.Windows.Forms.Button
    Friend WithEvents bt사용환경 As System.Windows.Forms.Button
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XORDER_RESIST))
        Me.lb활성 = New System.Windows.Forms.Label
        Me.bt등록 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt삭제 = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt수정 = New System.Windows.Forms.Button
        Me.bt인쇄 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.bt출력대분류 = New System.Windows.Forms.Button
        Me.bt주문화면바로가기 = New System.Windows.Forms.Button
        Me.bt클라우드이미지 = New System.Windows.Forms.Button
        Me.bt사용환경 = New System.Windows.Forms.Button
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lb활성
        '
        Me.lb활성.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lb활성.AutoSize = True
        Me.lb활성.ForeColor = System.Drawing.Color.Red
        Me.lb활성.Location = New System.Drawing.Point(308, 388)
        Me.lb활성.Name = "lb활성"
        Me.lb활성.Size = New System.Drawing.Size(65, 12)
        Me.lb활성.TabIndex = 16
        Me.lb활성.Text = "총건수 : 0"
        Me.lb활성.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'bt등록
        '
        Me.bt등록.BackColor = System.Drawing.Color.Transparent
        Me.bt등록.Location = New System.Drawing.Point(264, 152)
        Me.bt등록.Name = "bt등록"
        Me.bt등록.Size = New System.Drawing.Size(40, 56)
        Me.bt등록.TabIndex = 18
        Me.bt등록.Text = "등록 ->"
        Me.bt등록.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "해제"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'bt삭제
        '
        Me.bt삭제.BackColor = System.Drawing.Color.Transparent
        Me.bt삭제.Location = New System.Drawing.Point(264, 304)
        Me.bt삭제.Name = "bt삭제"
        Me.bt삭제.Size = New System.Drawing.Size(40, 56)
        Me.bt삭제.TabIndex = 20
        Me.bt삭제.Text = "<-- 해제"
        Me.bt삭제.UseVisualStyleBackColor = False
        '
        'btSearch
        '
        Me.btSearch.BackColor = System.Drawing.Color.Transparent
        Me.btSearch.Location = New System.Drawing.Point(16, 16)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.Size = New System.Drawing.Size(96, 23)
        Me.btSearch.TabIndex = 25
        Me.btSearch.Text = "상호 등록후 ▶"
        Me.btSearch.UseVisualStyleBackColor = False
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(120, 16)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(136, 22)
        Me.tb상호.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(308, 366)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "온라인주문화면에 등록해 놓고 결과를 봅니다."
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50005
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = "Fp대분류, Sheet1, Row 0, Column 0, Data"
        Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp대분류.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp대분류.Location = New System.Drawing.Point(16, 48)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(242, 311)
        Me.Fp대분류.TabIndex = 86
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance1
        Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = "Sheet1"
        '데이타모델의 경우 ReferenceStyle은 기본적으로 A1로 설정됩니다.
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 16
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fps대분류.DefaultStyle.Locked = False
        Me.Fps대분류.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fps대분류.RowHeader.Columns.Default.Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = "fp, Sheet1, Row 0, Column 0, Data"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(310, 48)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Columns), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(749, 311)
        Me.fp.TabIndex = 87
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance2
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '데이타모델의 경우 ReferenceStyle은 기본적으로 A1로 설정됩니다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fpS.DefaultStyle.Locked = False
        Me.fpS.DefaultStyle.Parent = "DataAreaDefault"
        Me.fpS.RowHeader.Columns.Default.Resizable = False
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'bt취소
        '
        Me.bt취소.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt취소.BackColor = System.Drawing.Color.Transparent
        Me.bt취소.Image = CType(resources.GetObject("bt취소.Image"), System.Drawing.Image)
        Me.bt취소.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt취소.Location = New System.Drawing.Point(976, 366)
        Me.bt취소.Name = "bt취소"
        Me.bt취소.Size = New System.Drawing.Size(83, 34)
        Me.bt취소.TabIndex = 89
        Me.bt취소.Text = "취소"
        Me.bt취소.UseVisualStyleBackColor = False
        '
        'bt저장
        '
        Me.bt저장.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt저장.BackColor = System.Drawing.Color.Transparent
        Me.bt저장.Image = CType(resources.GetObject("bt저장.Image"), System.Drawing.Image)
        Me.bt저장.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt저장.Location = New System.Drawing.Point(887, 366)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(83, 34)
        Me.bt저장.TabIndex = 88
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        Me.bt저장.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(270, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "등록"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'bt수정
        '
        Me.bt수정.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt수정.Image = CType(resources.GetObject("bt수정.Image"), System.Drawing.Image)
        Me.bt수정.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt수정.Location = New System.Drawing.Point(943, 11)
        Me.bt수정.Name = "bt수정"
        Me.bt수정.Size = New System.Drawing.Size(55, 32)
        Me.bt수정.TabIndex = 108
        Me.bt수정.Text = "수정"
        Me.bt수정.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bt인쇄
        '
        Me.bt인쇄.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt인쇄.BackColor = System.Drawing.Color.Transparent
        Me.bt인쇄.Image = CType(resources.GetObject("bt인쇄.Image"), System.Drawing.Image)
        Me.bt인쇄.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt인쇄.Location = New System.Drawing.Point(1004, 11)
        Me.bt인쇄.Name = "bt인쇄"
        Me.bt인쇄.Size = New System.Drawing.Size(55, 32)
        Me.bt인쇄.TabIndex = 118
        Me.bt인쇄.Text = "인쇄"
        Me.bt인쇄.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt인쇄.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(876, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 32)
        Me.Button1.TabIndex = 119
        Me.Button1.Text = "입금내역"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt출력대분류
        '
        Me.bt출력대분류.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt출력대분류.BackColor = System.Drawing.Color.Transparent
        Me.bt출력대분류.Image = CType(resources.GetObject("bt출력대분류.Image"), System.Drawing.Image)
        Me.bt출력대분류.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt출력대분류.Location = New System.Drawing.Point(640, 11)
        Me.bt출력대분류.Name = "bt출력대분류"
        Me.bt출력대분류.Size = New System.Drawing.Size(96, 32)
        Me.bt출력대분류.TabIndex = 120
        Me.bt출력대분류.Text = "출력대분류관리"
        Me.bt출력대분류.UseVisualStyleBackColor = False
        '
        'bt주문화면바로가기
        '
        Me.bt주문화면바로가기.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt주문화면바로가기.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt주문화면바로가기.Location = New System.Drawing.Point(809, 11)
        Me.bt주문화면바로가기.Name = "bt주문화면바로가기"
        Me.bt주문화면바로가기.Size = New System.Drawing.Size(61, 32)
        Me.bt주문화면바로가기.TabIndex = 121
        Me.bt주문화면바로가기.Text = "인터넷주문"
        Me.bt주문화면바로가기.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt클라우드이미지
        '
        Me.bt클라우드이미지.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt클라우드이미지.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt클라우드이미지.Location = New System.Drawing.Point(742, 11)
        Me.bt클라우드이미지.Name = "bt클라우드이미지"
        Me.bt클라우드이미지.Size = New System.Drawing.Size(61, 32)
        Me.bt클라우드이미지.TabIndex = 122
        Me.bt클라우드이미지.Text = "클라우드"
        Me.bt클라우드이미지.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bt사용환경
        '
        Me.bt사용환경.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt사용환경.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt사용환경.Location = New System.Drawing.Point(573, 11)
        Me.bt사용환경.Name = "bt사용환경"
        Me.bt사용환경.Size = New System.Drawing.Size(61, 32)
        Me.bt사용환경.TabIndex = 123
        Me.bt사용환경.Text = "사용환경"
        Me.bt사용환경.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XORDER_RESIST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1067, 405)
        Me.Controls.Add(Me.bt사용환경)
        Me.Controls.Add(Me.bt클라우드이미지)
        Me.Controls.Add(Me.bt주문화면바로가기)
        Me.Controls.Add(Me.bt출력대분류)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.bt인쇄)
        Me.Controls.Add(Me.bt수정)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Fp대분류)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.bt삭제)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lb활성)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt등록)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(670, 444)
        Me.Name = "XORDER_RESIST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "온라인주문 거래처 등록"
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
