Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JI_RESIST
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JI_RESIST))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt등록 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt해제 = New System.Windows.Forms.Button
        Me.btSearch = New System.Windows.Forms.Button
        Me.tb상호 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ck아이디별설정 = New System.Windows.Forms.CheckBox
        Me.cb아이디 = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Fp대분류 = New FarPoint.Win.Spread.FpSpread
        Me.Fps대분류 = New FarPoint.Win.Spread.SheetView
        Me.fp = New FarPoint.Win.Spread.FpSpread
        Me.fpS = New FarPoint.Win.Spread.SheetView
        Me.bt취소 = New System.Windows.Forms.Button
        Me.bt저장 = New System.Windows.Forms.Button
        Me.bt별칭입력 = New System.Windows.Forms.Button
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(320, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 12)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "전체개산처"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'bt등록
        '
        Me.bt등록.BackColor = System.Drawing.Color.Transparent
        Me.bt등록.Location = New System.Drawing.Point(264, 152)
        Me.bt등록.Name = "bt등록"
        Me.bt등록.Size = New System.Drawing.Size(40, 56)
        Me.bt등록.TabIndex = 18
        Me.bt등록.Text = ">>>"
        Me.bt등록.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "제외"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'bt해제
        '
        Me.bt해제.BackColor = System.Drawing.Color.Transparent
        Me.bt해제.Location = New System.Drawing.Point(264, 304)
        Me.bt해제.Name = "bt해제"
        Me.bt해제.Size = New System.Drawing.Size(40, 56)
        Me.bt해제.TabIndex = 20
        Me.bt해제.Text = "<<<"
        Me.bt해제.UseVisualStyleBackColor = False
        '
        'btSearch
        '
        Me.btSearch.BackColor = System.Drawing.Color.Transparent
        Me.btSearch.Location = New System.Drawing.Point(16, 16)
        Me.btSearch.Name = "btSearch"
        Me.btSearch.Size = New System.Drawing.Size(96, 23)
        Me.btSearch.TabIndex = 25
        Me.btSearch.Text = "거래처찾기"
        Me.btSearch.UseVisualStyleBackColor = False
        '
        'tb상호
        '
        Me.tb상호.Font = New System.Drawing.Font("굴림체", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tb상호.Location = New System.Drawing.Point(120, 16)
        Me.tb상호.Name = "tb상호"
        Me.tb상호.Size = New System.Drawing.Size(136, 22)
        Me.tb상호.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(276, 372)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 24)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = ">> A/S 설명"
        '
        'ck아이디별설정
        '
        Me.ck아이디별설정.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck아이디별설정.Location = New System.Drawing.Point(144, 367)
        Me.ck아이디별설정.Name = "ck아이디별설정"
        Me.ck아이디별설정.Size = New System.Drawing.Size(48, 32)
        Me.ck아이디별설정.TabIndex = 77
        Me.ck아이디별설정.Text = "아이디별 설정"
        Me.ToolTip1.SetToolTip(Me.ck아이디별설정, "로그인 아이디별로 별도관리합니다.")
        '
        'cb아이디
        '
        Me.cb아이디.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cb아이디.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb아이디.Location = New System.Drawing.Point(8, 373)
        Me.cb아이디.MaxDropDownItems = 20
        Me.cb아이디.Name = "cb아이디"
        Me.cb아이디.Size = New System.Drawing.Size(128, 20)
        Me.cb아이디.TabIndex = 76
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50005
        Me.ToolTip1.InitialDelay = 5
        Me.ToolTip1.ReshowDelay = 100
        '
        'Fp대분류
        '
        Me.Fp대분류.AccessibleDescription = "LormeLia, Sheet1, Row 0, Column 0, 1"
        Me.Fp대분류.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Fp대분류.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Fp대분류.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Fp대분류.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fp대분류.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.Fp대분류.Location = New System.Drawing.Point(16, 48)
        Me.Fp대분류.Name = "Fp대분류"
        Me.Fp대분류.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.Fp대분류.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.Fps대분류})
        Me.Fp대분류.Size = New System.Drawing.Size(242, 311)
        Me.Fp대분류.TabIndex = 86
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Fp대분류.TextTipAppearance = TipAppearance1
        Me.Fp대분류.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'Fps대분류
        '
        Me.Fps대분류.Reset()
        Me.Fps대분류.SheetName = "Sheet1"
        '강제로 한번 참조형식을 변경해야 에러가 나질 않는다.
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.Fps대분류.ColumnCount = 16
        Me.Fps대분류.AutoUpdateNotes = True
        Me.Fps대분류.DefaultStyle.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Fps대분류.DefaultStyle.Locked = False
        Me.Fps대분류.DefaultStyle.Parent = "DataAreaDefault"
        Me.Fps대분류.RowHeader.Columns.Default.Resizable = False
        Me.Fps대분류.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fp
        '
        Me.fp.AccessibleDescription = "LormeLia, Sheet1, Row 0, Column 0, 1"
        Me.fp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fp.BackColor = System.Drawing.Color.AntiqueWhite
        Me.fp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fp.Font = New System.Drawing.Font("굴림체", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.fp.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fp.Location = New System.Drawing.Point(310, 48)
        Me.fp.Name = "fp"
        Me.fp.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.fp.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpS})
        Me.fp.Size = New System.Drawing.Size(336, 311)
        Me.fp.TabIndex = 87
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.fp.TextTipAppearance = TipAppearance7
        Me.fp.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpS
        '
        Me.fpS.Reset()
        Me.fpS.SheetName = "Sheet1"
        '강제로 한번 참조형식을 변경해야 에러가 나질 않는다.
        Me.fpS.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpS.ColumnCount = 16
        Me.fpS.AutoUpdateNotes = True
        Me.fpS.DefaultStyle.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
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
        Me.bt취소.Location = New System.Drawing.Point(563, 366)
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
        Me.bt저장.Location = New System.Drawing.Point(474, 366)
        Me.bt저장.Name = "bt저장"
        Me.bt저장.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bt저장.Size = New System.Drawing.Size(83, 34)
        Me.bt저장.TabIndex = 88
        Me.bt저장.Text = "저장"
        Me.bt저장.UseVisualStyleBackColor = False
        '
        'bt별칭입력
        '
        Me.bt별칭입력.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt별칭입력.BackColor = System.Drawing.Color.Transparent
        Me.bt별칭입력.ForeColor = System.Drawing.Color.Blue
        Me.bt별칭입력.Location = New System.Drawing.Point(560, 16)
        Me.bt별칭입력.Name = "bt별칭입력"
        Me.bt별칭입력.Size = New System.Drawing.Size(87, 23)
        Me.bt별칭입력.TabIndex = 90
        Me.bt별칭입력.Text = "대체품목입력"
        Me.bt별칭입력.UseVisualStyleBackColor = False
        '
        'JI_RESIST
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(654, 405)
        Me.Controls.Add(Me.bt별칭입력)
        Me.Controls.Add(Me.bt취소)
        Me.Controls.Add(Me.bt저장)
        Me.Controls.Add(Me.fp)
        Me.Controls.Add(Me.Fp대분류)
        Me.Controls.Add(Me.ck아이디별설정)
        Me.Controls.Add(Me.cb아이디)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btSearch)
        Me.Controls.Add(Me.bt해제)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tb상호)
        Me.Controls.Add(Me.bt등록)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(670, 444)
        Me.Name = "JI_RESIST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "대체상품"
        CType(Me.Fp대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fps대분류, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt등록 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt해제 As System.Windows.Forms.Button
    Friend WithEvents btSearch As System.Windows.Forms.Button
    Friend WithEvents tb상호 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck아이디별설정 As System.Windows.Forms.CheckBox
    Friend WithEvents cb아이디 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Fp대분류 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Fps대분류 As FarPoint.Win.Spread.SheetView
    Friend WithEvents fp As FarPoint.Win.Spread.FpSpread
    Friend WithEvents bt취소 As System.Windows.Forms.Button
    Friend WithEvents bt저장 As System.Windows.Forms.Button
    Friend WithEvents bt별칭입력 As System.Windows.Forms.Button
    Friend WithEvents fpS As FarPoint.Win.Spread.SheetView
End Class
